' Copies a depreciation schedule from an XML document into the grid sheet sprDOA_Sheet1. It finds
' one root element, walks its asset-block children, and writes each recognised leaf value's
' InnerText into a fixed cell. The column comes from the asset block and its rate child: Land is
' column 1, Building Rate5/Rate10/Rate40 are columns 2 to 4, FurnitureFittings Rate10 is 5,
' IntangibleAssets Rate25 is 6 and Ships Rate20 is 7. The row comes from the leaf element name,
' from 0 (WDVFirstDay) to 15 (WDVLastDay). Values are copied as text without parsing, and this
' code never clears cells beforehand.
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Math

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the schedule grid from XmlDoc. strVar is text that is both placed before RootNodeName
    ''' in the XPath query and stripped from every element name before it is compared. nsmgr
    ''' resolves any prefix that strVar brings into the query. The method returns nothing and
    ''' reports no errors. Its only effect is the Text of sprDOA_Sheet1 cells, so callers see a
    ''' partial import as cells that kept their old contents. selectedindex and c are given values,
    ''' but nothing reads them.
    ''' </summary>
    Private Sub ImportScheduleDOA(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Every failing statement is skipped and execution goes on with the next one. A bad node,
        ' a missing child or a rejected cell write therefore loses only that value, and the import
        ' continues. When an If condition itself throws, Visual Basic resumes at the statement
        ' after the If line, which is inside its block.
        On Error Resume Next
        Dim xnode, xnodecessel As XmlNode
        Dim selectedindex As Integer


        ' The query is "//" followed by strVar and RootNodeName, so it takes the first matching
        ' element anywhere in the document. For example, strVar "p:" with RootNodeName
        ' "ScheduleDOA" gives "//p:ScheduleDOA", and nsmgr must map "p". If the query throws,
        ' xnode stays Nothing because of the error handler.
        xnode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        selectedindex = 0
        ' When no root is found, no cell is touched, and the grid keeps whatever it held before
        ' the call.
        If xnode IsNot Nothing Then

            Dim c As Integer = 0

            If xnode.HasChildNodes = True Then

                ' ChildNodes also holds text, whitespace and comment nodes. Their names (for
                ' example "#text") match no Case below, so they are passed over.
                For i As Integer = 0 To xnode.ChildNodes.Count - 1
                    xnodecessel = xnode.ChildNodes(i)
                    If xnodecessel IsNot Nothing Then


                        ' Replace removes every occurrence of strVar from the name, not only a
                        ' leading one. With strVar "p:", an element named "p:Building" is compared
                        ' as "Building". An element carrying a different prefix keeps it and
                        ' matches nothing.
                        Select Case xnodecessel.Name.Replace(strVar, "")
                            ' Land has no rate level that picks a column. It always writes to
                            ' column 1.
                            Case "Land"
                                Dim xnodeRatecessel As XmlNode
                                If xnodecessel.HasChildNodes = True Then

                                    ' Only Land's first child is examined. Any later siblings of
                                    ' that first child are never read.
                                    xnodeRatecessel = xnodecessel.ChildNodes(0)

                                    If xnodeRatecessel.HasChildNodes = True Then
                                        ' The number of passes is the child count of the first
                                        ' grandchild, and each pass tests the name of a direct
                                        ' child of xnodeRatecessel at index k.
                                        For k As Integer = 0 To xnodeRatecessel.ChildNodes(0).ChildNodes.Count - 1

                                            Select Case xnodeRatecessel.ChildNodes(k).Name.Replace(strVar, "")

                                                Case "WDVFirstDay"

                                                    ' Column 1 takes WDVFirstDay into row 0, the same
                                                    ' row that every other column uses for WDVFirstDay.
                                                    sprDOA_Sheet1.Cells(0, 1).Text = xnodeRatecessel.ChildNodes(k).InnerText
                                                    ' The same WDVFirstDay text is also written into row
                                                    ' 15, where the other columns hold WDVLastDay.
                                                    ' Land's opening and closing cells therefore always
                                                    ' show equal text after an import.
                                                    sprDOA_Sheet1.Cells(15, 1).Text = xnodeRatecessel.ChildNodes(k).InnerText

                                            End Select
                                        Next
                                    End If

                                End If

                            ' Building is the only block with several rate children. Each child
                            ' picks its own column: Rate5 gives column 2, Rate10 gives 3 and
                            ' Rate40 gives 4. Values under Building/Rate10 never reach the
                            ' FurnitureFittings Rate10 column 5, because the column depends on the
                            ' block as well as on the rate name.
                            Case "Building"
                                Dim xnodeRatecessel As XmlNode

                                If xnodecessel.HasChildNodes = True Then

                                    For j As Integer = 0 To xnodecessel.ChildNodes.Count - 1
                                        xnodeRatecessel = xnodecessel.ChildNodes(j)
                                        ' Colindx is reset to 0 for every child, so an unlisted
                                        ' rate name or a non-element node keeps column 0. Any leaf
                                        ' values found under such a child are written into column
                                        ' 0.
                                        Dim Colindx As Integer = 0
                                        Select Case xnodeRatecessel.Name.Replace(strVar, "")

                                            Case "Rate5"
                                                Colindx = 2
                                            Case "Rate10"
                                                Colindx = 3
                                            Case "Rate40"
                                                Colindx = 4

                                        End Select

                                        ' Rate nodes without children are skipped, so an empty
                                        ' rate element leaves its whole column unchanged.
                                        If xnodeRatecessel.HasChildNodes = True Then


                                            ' The leaf fields sit one level below the rate node,
                                            ' inside its first child. For example,
                                            ' Building/Rate10/<first child>/TotalDepreciation is
                                            ' written to Cells(9, 3). Only that first child is
                                            ' read, and leaf names under any later child are
                                            ' ignored.
                                            If xnodeRatecessel.ChildNodes(0).HasChildNodes = True Then
                                                For k As Integer = 0 To xnodeRatecessel.ChildNodes(0).ChildNodes.Count - 1

                                                    ' Leaf names map to fixed rows, and the same rows
                                                    ' are used by every column. WDVFirstDay is 0,
                                                    ' AdditionsGrThan180Days 1, RealizationTotalPeriod
                                                    ' 2, FullRateDeprAmt 3, AdditionsLessThan180Days 4,
                                                    ' RealizationPeriodLessThan180days 5,
                                                    ' HalfRateDeprAmt 6, DepreciationAtFullRate 7,
                                                    ' DepreciationAtHalfRate 8, TotalDepreciation 9,
                                                    ' DepDisAllowUs38_2 10, NetAggregateDepreciation 11,
                                                    ' ProportionateAggDepreciation 12,
                                                    ' ExpdrOnTrforSaleAsset 13, CapGainUs50 14 and
                                                    ' WDVLastDay 15.
                                                    Select Case xnodeRatecessel.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")

                                                        Case "WDVFirstDay"

                                                            ' InnerText joins all descendant text. For a leaf
                                                            ' element, that is its value exactly as it appears
                                                            ' in the file, with no number formatting or
                                                            ' validation.
                                                            sprDOA_Sheet1.Cells(0, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        ' Rows 1 and 4 hold the two additions fields, and
                                                        ' rows 2 and 5 hold the two realization fields. The
                                                        ' full-rate and half-rate amounts that follow go in
                                                        ' rows 3 and 6.
                                                        Case "AdditionsGrThan180Days"
                                                            sprDOA_Sheet1.Cells(1, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "RealizationTotalPeriod"
                                                            sprDOA_Sheet1.Cells(2, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "FullRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(3, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "AdditionsLessThan180Days"
                                                            sprDOA_Sheet1.Cells(4, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "RealizationPeriodLessThan180days"
                                                            sprDOA_Sheet1.Cells(5, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "HalfRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(6, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "DepreciationAtFullRate"
                                                            sprDOA_Sheet1.Cells(7, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "DepreciationAtHalfRate"
                                                            sprDOA_Sheet1.Cells(8, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        ' Row 9 is filled from the XML as given and is not
                                                        ' computed from rows 7 and 8.
                                                        Case "TotalDepreciation"
                                                            sprDOA_Sheet1.Cells(9, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "DepDisAllowUs38_2"
                                                            sprDOA_Sheet1.Cells(10, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "NetAggregateDepreciation"
                                                            sprDOA_Sheet1.Cells(11, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "ProportionateAggDepreciation"
                                                            sprDOA_Sheet1.Cells(12, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "ExpdrOnTrforSaleAsset"
                                                            sprDOA_Sheet1.Cells(13, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "CapGainUs50"
                                                            sprDOA_Sheet1.Cells(14, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "WDVLastDay"
                                                            ' Row 15 is the last row this method writes for any
                                                            ' column.
                                                            sprDOA_Sheet1.Cells(15, Colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                    End Select
                                                Next
                                            End If
                                        End If
                                    Next
                                End If

                            ' FurnitureFittings recognises only Rate10, which maps to column 5. It
                            ' uses the same row mapping as Building.
                            Case "FurnitureFittings"

                                If xnodecessel.HasChildNodes = True Then

                                    For j As Integer = 0 To xnodecessel.ChildNodes.Count - 1
                                        Dim xnodeRatecessel As XmlNode
                                        xnodeRatecessel = xnodecessel.ChildNodes(j)
                                        ' Any child other than Rate10 leaves colindx at 0, so its
                                        ' leaf values go into column 0.
                                        Dim colindx As Integer = 0
                                        Select Case xnodeRatecessel.Name.Replace(strVar, "")

                                            Case "Rate10"
                                                colindx = 5

                                        End Select

                                        ' An empty rate element is skipped, and column 5 keeps its
                                        ' previous contents.
                                        If xnodeRatecessel.HasChildNodes = True Then


                                            ' As with Building, only the first child of the rate
                                            ' node is searched for leaf names.
                                            If xnodeRatecessel.ChildNodes(0).HasChildNodes = True Then
                                                For k As Integer = 0 To xnodeRatecessel.ChildNodes(0).ChildNodes.Count - 1

                                                    Select Case xnodeRatecessel.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")

                                                        Case "WDVFirstDay"

                                                            ' Row 0 of column 5 receives the opening value, in
                                                            ' the same way that WDVFirstDay fills row 0 for
                                                            ' Building.
                                                            sprDOA_Sheet1.Cells(0, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "AdditionsGrThan180Days"
                                                            sprDOA_Sheet1.Cells(1, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "RealizationTotalPeriod"
                                                            sprDOA_Sheet1.Cells(2, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "FullRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(3, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "AdditionsLessThan180Days"
                                                            sprDOA_Sheet1.Cells(4, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "RealizationPeriodLessThan180days"
                                                            sprDOA_Sheet1.Cells(5, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "HalfRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(6, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "DepreciationAtFullRate"
                                                            sprDOA_Sheet1.Cells(7, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "DepreciationAtHalfRate"
                                                            sprDOA_Sheet1.Cells(8, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "TotalDepreciation"
                                                            ' Row 9 is copied directly from TotalDepreciation
                                                            ' and is not derived from rows 7 and 8.
                                                            sprDOA_Sheet1.Cells(9, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "DepDisAllowUs38_2"
                                                            sprDOA_Sheet1.Cells(10, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "NetAggregateDepreciation"
                                                            sprDOA_Sheet1.Cells(11, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "ProportionateAggDepreciation"
                                                            sprDOA_Sheet1.Cells(12, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "ExpdrOnTrforSaleAsset"
                                                            sprDOA_Sheet1.Cells(13, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "CapGainUs50"
                                                            sprDOA_Sheet1.Cells(14, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "WDVLastDay"
                                                            ' Row 15 of column 5 is the last value this block
                                                            ' can write.
                                                            sprDOA_Sheet1.Cells(15, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                    End Select
                                                Next
                                            End If
                                        End If
                                    Next
                                End If
                            ' IntangibleAssets recognises only Rate25, which maps to column 6.
                            Case "IntangibleAssets"

                                If xnodecessel.HasChildNodes = True Then

                                    For j As Integer = 0 To xnodecessel.ChildNodes.Count - 1
                                        Dim xnodeRatecessel As XmlNode
                                        xnodeRatecessel = xnodecessel.ChildNodes(j)
                                        ' Any child name other than Rate25 leaves colindx at 0, so
                                        ' its values land in column 0.
                                        Dim colindx As Integer = 0
                                        Select Case xnodeRatecessel.Name.Replace(strVar, "")

                                            Case "Rate25"
                                                colindx = 6

                                        End Select

                                        If xnodeRatecessel.HasChildNodes = True Then


                                            ' The leaf fields are read from the first child of the
                                            ' rate node only.
                                            If xnodeRatecessel.ChildNodes(0).HasChildNodes = True Then
                                                For k As Integer = 0 To xnodeRatecessel.ChildNodes(0).ChildNodes.Count - 1

                                                    Select Case xnodeRatecessel.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")

                                                        Case "WDVFirstDay"

                                                            ' Row 0 of column 6 holds WDVFirstDay under
                                                            ' IntangibleAssets/Rate25.
                                                            sprDOA_Sheet1.Cells(0, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "AdditionsGrThan180Days"
                                                            sprDOA_Sheet1.Cells(1, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "RealizationTotalPeriod"
                                                            sprDOA_Sheet1.Cells(2, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "FullRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(3, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "AdditionsLessThan180Days"
                                                            sprDOA_Sheet1.Cells(4, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "RealizationPeriodLessThan180days"
                                                            sprDOA_Sheet1.Cells(5, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "HalfRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(6, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "DepreciationAtFullRate"
                                                            sprDOA_Sheet1.Cells(7, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "DepreciationAtHalfRate"
                                                            sprDOA_Sheet1.Cells(8, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "TotalDepreciation"
                                                            ' The total in row 9 is taken from the XML as is,
                                                            ' like every other cell.
                                                            sprDOA_Sheet1.Cells(9, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "DepDisAllowUs38_2"
                                                            sprDOA_Sheet1.Cells(10, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "NetAggregateDepreciation"
                                                            sprDOA_Sheet1.Cells(11, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "ProportionateAggDepreciation"
                                                            sprDOA_Sheet1.Cells(12, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "ExpdrOnTrforSaleAsset"
                                                            sprDOA_Sheet1.Cells(13, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "CapGainUs50"
                                                            sprDOA_Sheet1.Cells(14, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "WDVLastDay"
                                                            ' Row 15 of column 6 is filled from WDVLastDay.
                                                            sprDOA_Sheet1.Cells(15, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                    End Select
                                                Next
                                            End If
                                        End If
                                    Next
                                End If
                            ' Ships recognises only Rate20, which maps to column 7. Column 7 is
                            ' the last asset column that this method writes.
                            Case "Ships"


                                If xnodecessel.HasChildNodes = True Then

                                    For j As Integer = 0 To xnodecessel.ChildNodes.Count - 1
                                        Dim xnodeRatecessel As XmlNode
                                        xnodeRatecessel = xnodecessel.ChildNodes(j)
                                        ' An unlisted child name leaves colindx at 0, which sends
                                        ' its values to column 0.
                                        Dim colindx As Integer = 0
                                        Select Case xnodeRatecessel.Name.Replace(strVar, "")

                                            Case "Rate20"
                                                colindx = 7

                                        End Select

                                        ' An empty rate element leaves column 7 untouched.
                                        If xnodeRatecessel.HasChildNodes = True Then


                                            ' Only the first child of the rate node is searched
                                            ' for leaf names.
                                            If xnodeRatecessel.ChildNodes(0).HasChildNodes = True Then
                                                For k As Integer = 0 To xnodeRatecessel.ChildNodes(0).ChildNodes.Count - 1

                                                    Select Case xnodeRatecessel.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")

                                                        Case "WDVFirstDay"

                                                            ' Row 0 of column 7 receives WDVFirstDay under
                                                            ' Ships/Rate20.
                                                            sprDOA_Sheet1.Cells(0, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "AdditionsGrThan180Days"
                                                            sprDOA_Sheet1.Cells(1, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "RealizationTotalPeriod"
                                                            sprDOA_Sheet1.Cells(2, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "FullRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(3, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "AdditionsLessThan180Days"
                                                            sprDOA_Sheet1.Cells(4, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "RealizationPeriodLessThan180days"
                                                            sprDOA_Sheet1.Cells(5, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "HalfRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(6, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "DepreciationAtFullRate"
                                                            sprDOA_Sheet1.Cells(7, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "DepreciationAtHalfRate"
                                                            sprDOA_Sheet1.Cells(8, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "TotalDepreciation"
                                                            ' Row 9 of column 7 is copied from TotalDepreciation
                                                            ' without any arithmetic.
                                                            sprDOA_Sheet1.Cells(9, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "DepDisAllowUs38_2"
                                                            sprDOA_Sheet1.Cells(10, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "NetAggregateDepreciation"
                                                            sprDOA_Sheet1.Cells(11, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "ProportionateAggDepreciation"
                                                            sprDOA_Sheet1.Cells(12, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "ExpdrOnTrforSaleAsset"
                                                            sprDOA_Sheet1.Cells(13, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "CapGainUs50"
                                                            sprDOA_Sheet1.Cells(14, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

                                                        Case "WDVLastDay"
                                                            ' Row 15 of column 7 completes the grid. Any block
                                                            ' name not listed above (Land, Building,
                                                            ' FurnitureFittings, IntangibleAssets, Ships) falls
                                                            ' through the outer Select Case and is ignored.
                                                            sprDOA_Sheet1.Cells(15, colindx).Text = xnodeRatecessel.ChildNodes(0).ChildNodes(k).InnerText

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
        End If
    End Sub

End Class
