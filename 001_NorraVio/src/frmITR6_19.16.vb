' Copies the values of a depreciation schedule from a loaded XML document into the sprDOA_Sheet1
' grid, using one column per asset block and rate and one row per field. ImportScheduleDOA finds
' the schedule's root element by XPath and walks its direct children. For each child it dispatches
' on the name to a block that picks a grid column, then writes the text of the known leaf elements
' into fixed rows. Nothing is computed or converted: each cell receives the element's InnerText as
' it is. The caller must have loaded XmlDoc and registered in nsmgr any prefix used in strVar,
' because the XPath depends on it.
Imports System.Data.OleDb
Imports System.Xml
Imports System.Xml.Serialization


Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the element named strVar &amp; RootNodeName and fills grid cells from its descendants;
    ''' XmlDoc and nsmgr are passed ByRef but never reassigned. strVar has two roles: it is put in
    ''' front of RootNodeName in the XPath, and it is removed from every element name before the
    ''' Select Case comparisons, so the cases match bare names such as "Land". Cells are only ever
    ''' assigned, never cleared, so any cell the file does not supply keeps whatever text it held
    ''' before the call.
    ''' </summary>
    Private Sub ImportScheduleDOA(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, a runtime error skips to the following statement instead of reaching
        ' the caller. For instance, an invalid XPath leaves ChildNode as Nothing, so the check
        ' below exits, and a failing cell write just moves on to the next field, leaving the grid
        ' partly filled.
        On Error Resume Next

        Dim ChildNode As XmlNode

        ' The leading "//" searches the whole document at any depth, and SelectSingleNode returns
        ' only the first match, so later elements with the same name are ignored. For example,
        ' strVar "p:" and RootNodeName "Root" give the expression "//p:Root", which needs the
        ' prefix p registered in nsmgr.
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        Dim iTotalRow As Integer = 0

        ' No matching element means the file carries no such schedule; the grid is left untouched
        ' and the method returns without any message.
        If ChildNode Is Nothing Then
            Exit Sub
        End If

        Dim j = 0

        ' A root element with no children writes nothing, so the grid again keeps its earlier
        ' contents.
        If ChildNode.HasChildNodes Then
            'Pehle sare Child Nodes Ka Naam Read Kar Lo

            Dim SchemaNodeName As XmlNode
            ' Children are visited in document order, and every case assigns its cell directly. If
            ' the same section or field appears twice, the later value overwrites the earlier one
            ' in the same cell.
            For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                SchemaNodeName = ChildNode.ChildNodes(i)

                If SchemaNodeName Is Nothing Then Continue For

                ' A child whose bare name matches none of the cases below falls through without
                ' effect, so unknown sections in the file are tolerated rather than rejected.
                Select Case SchemaNodeName.Name.Replace(strVar, "")
                    Case "Land"

                        ' Land uses only grid column 1, and only its opening and closing values
                        ' are imported, into rows 0 and 15; the row meanings match those used by
                        ' the rate blocks.
                        If SchemaNodeName.HasChildNodes = True Then
                            Dim Child As XmlNode
                            ' Only the first child of Land is examined, and its own children are
                            ' the field elements; any further children of Land are not read.
                            Child = SchemaNodeName.ChildNodes(0)

                            If Child.HasChildNodes = True Then
                                For a1 As Integer = 0 To Child.ChildNodes.Count - 1
                                    Select Case Child.ChildNodes(a1).Name.Replace(strVar, "")
                                        ' Field names are compared after removing strVar, so a
                                        ' prefixed element such as strVar & "WDVFirstDay" still
                                        ' lands in row 0.
                                        Case "WDVFirstDay"
                                            sprDOA_Sheet1.Cells(0, 1).Text = Child.ChildNodes(a1).InnerText
                                        Case "WDVLastDay"
                                            sprDOA_Sheet1.Cells(15, 1).Text = Child.ChildNodes(a1).InnerText
                                    End Select
                                Next
                            End If
                        End If
                    ' Building is split by rate, and each rate child gets its own column: Rate5
                    ' goes to 2, Rate10 to 3 and Rate40 to 4.
                    Case "Building"
                        If SchemaNodeName.HasChildNodes Then

                            For j1 As Integer = 0 To SchemaNodeName.ChildNodes.Count - 1
                                Dim child As XmlNode = SchemaNodeName.ChildNodes(j1)
                                ' col is reset to 0 for each child, so a child whose name matches
                                ' no Case keeps 0 and its fields are written into column 0 of the
                                ' same rows.
                                Dim col As Integer = 0
                                Select Case child.Name.Replace(strVar, "")
                                    Case "Rate5"
                                        col = 2
                                    Case "Rate10"
                                        col = 3
                                    Case "Rate40"
                                        col = 4
                                End Select

                                ' An empty rate element is skipped, so that column's cells stay as
                                ' they were.
                                If child.HasChildNodes = True Then
                                    ' As in Land, the field elements sit under the first child of
                                    ' the rate element, and only that first child is read;
                                    ' siblings after it are ignored.
                                    If child.ChildNodes(0).HasChildNodes = True Then
                                        For j2 As Integer = 0 To child.ChildNodes(0).ChildNodes.Count - 1
                                            ' The sixteen field names map to rows 0 to 15 in a
                                            ' fixed order shared by every rate block. For example,
                                            ' a Building Rate10 element whose first child holds
                                            ' TotalDepreciation with text "1200" sets Cells(9,
                                            ' 3).Text to "1200".
                                            Select Case child.ChildNodes(0).ChildNodes(j2).Name.Replace(strVar, "")
                                                Case "WDVFirstDay"
                                                    sprDOA_Sheet1.Cells(0, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "AdditionsGrThan180Days"
                                                    sprDOA_Sheet1.Cells(1, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "RealizationTotalPeriod"
                                                    sprDOA_Sheet1.Cells(2, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "FullRateDeprAmt"
                                                    sprDOA_Sheet1.Cells(3, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "AdditionsLessThan180Days"
                                                    sprDOA_Sheet1.Cells(4, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "RealizationPeriodDuringYear"
                                                    sprDOA_Sheet1.Cells(5, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "HalfRateDeprAmt"
                                                    sprDOA_Sheet1.Cells(6, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "DepreciationAtFullRate"
                                                    sprDOA_Sheet1.Cells(7, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "DepreciationAtHalfRate"
                                                    sprDOA_Sheet1.Cells(8, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "TotalDepreciation"
                                                    sprDOA_Sheet1.Cells(9, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "DepDisAllowUs38_2"
                                                    sprDOA_Sheet1.Cells(10, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "NetAggregateDepreciation"
                                                    sprDOA_Sheet1.Cells(11, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "ProportionateAggDepreciation"
                                                    sprDOA_Sheet1.Cells(12, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "ExpdrOnTrforSaleAsset"
                                                    sprDOA_Sheet1.Cells(13, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "CapGainUs50"
                                                    sprDOA_Sheet1.Cells(14, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                ' Row 15 is also the row that takes Land's closing
                                                ' value, so the opening and closing rows line up
                                                ' across columns 1 to 7.
                                                Case "WDVLastDay"
                                                    sprDOA_Sheet1.Cells(15, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                            End Select
                                        Next
                                    End If
                                End If
                            Next
                        End If
                    ' FurnitureFittings recognises a single rate, Rate10, which goes to column 5.
                    ' Its row mapping repeats Building's line for line, so any change to a row
                    ' number must be made in every block.
                    Case "FurnitureFittings"
                        If SchemaNodeName.HasChildNodes Then

                            For j1 As Integer = 0 To SchemaNodeName.ChildNodes.Count - 1
                                Dim child As XmlNode = SchemaNodeName.ChildNodes(j1)
                                Dim col As Integer = 0
                                ' Only Rate10 sets a column here; any other rate name under
                                ' FurnitureFittings leaves col at 0 and writes into column 0.
                                Select Case child.Name.Replace(strVar, "")
                                    Case "Rate10"
                                        col = 5
                                End Select

                                If child.HasChildNodes = True Then
                                    If child.ChildNodes(0).HasChildNodes = True Then
                                        ' The field lookup is repeated here rather than shared;
                                        ' the row numbers must stay identical to the Building
                                        ' block so that the columns remain comparable row by row.
                                        For j2 As Integer = 0 To child.ChildNodes(0).ChildNodes.Count - 1
                                            Select Case child.ChildNodes(0).ChildNodes(j2).Name.Replace(strVar, "")
                                                Case "WDVFirstDay"
                                                    sprDOA_Sheet1.Cells(0, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "AdditionsGrThan180Days"
                                                    sprDOA_Sheet1.Cells(1, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "RealizationTotalPeriod"
                                                    sprDOA_Sheet1.Cells(2, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "FullRateDeprAmt"
                                                    sprDOA_Sheet1.Cells(3, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "AdditionsLessThan180Days"
                                                    sprDOA_Sheet1.Cells(4, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "RealizationPeriodDuringYear"
                                                    sprDOA_Sheet1.Cells(5, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "HalfRateDeprAmt"
                                                    sprDOA_Sheet1.Cells(6, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "DepreciationAtFullRate"
                                                    sprDOA_Sheet1.Cells(7, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "DepreciationAtHalfRate"
                                                    sprDOA_Sheet1.Cells(8, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "TotalDepreciation"
                                                    sprDOA_Sheet1.Cells(9, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "DepDisAllowUs38_2"
                                                    sprDOA_Sheet1.Cells(10, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "NetAggregateDepreciation"
                                                    sprDOA_Sheet1.Cells(11, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "ProportionateAggDepreciation"
                                                    sprDOA_Sheet1.Cells(12, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "ExpdrOnTrforSaleAsset"
                                                    sprDOA_Sheet1.Cells(13, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "CapGainUs50"
                                                    sprDOA_Sheet1.Cells(14, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "WDVLastDay"
                                                    sprDOA_Sheet1.Cells(15, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                            End Select
                                        Next
                                    End If
                                End If
                            Next
                        End If
                    ' IntangibleAssets recognises only Rate25, whose fields go to column 6.
                    Case "IntangibleAssets"
                        If SchemaNodeName.HasChildNodes Then

                            For j1 As Integer = 0 To SchemaNodeName.ChildNodes.Count - 1
                                Dim child As XmlNode = SchemaNodeName.ChildNodes(j1)
                                Dim col As Integer = 0
                                Select Case child.Name.Replace(strVar, "")
                                    Case "Rate25"
                                        col = 6
                                End Select

                                If child.HasChildNodes = True Then
                                    If child.ChildNodes(0).HasChildNodes = True Then
                                        ' InnerText joins the text of all nested nodes, so a field
                                        ' element that itself had child elements would put their
                                        ' combined text into the single cell.
                                        For j2 As Integer = 0 To child.ChildNodes(0).ChildNodes.Count - 1
                                            Select Case child.ChildNodes(0).ChildNodes(j2).Name.Replace(strVar, "")
                                                Case "WDVFirstDay"
                                                    sprDOA_Sheet1.Cells(0, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "AdditionsGrThan180Days"
                                                    sprDOA_Sheet1.Cells(1, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "RealizationTotalPeriod"
                                                    sprDOA_Sheet1.Cells(2, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "FullRateDeprAmt"
                                                    sprDOA_Sheet1.Cells(3, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "AdditionsLessThan180Days"
                                                    sprDOA_Sheet1.Cells(4, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "RealizationPeriodDuringYear"
                                                    sprDOA_Sheet1.Cells(5, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "HalfRateDeprAmt"
                                                    sprDOA_Sheet1.Cells(6, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "DepreciationAtFullRate"
                                                    sprDOA_Sheet1.Cells(7, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "DepreciationAtHalfRate"
                                                    sprDOA_Sheet1.Cells(8, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "TotalDepreciation"
                                                    sprDOA_Sheet1.Cells(9, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "DepDisAllowUs38_2"
                                                    sprDOA_Sheet1.Cells(10, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "NetAggregateDepreciation"
                                                    sprDOA_Sheet1.Cells(11, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "ProportionateAggDepreciation"
                                                    sprDOA_Sheet1.Cells(12, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "ExpdrOnTrforSaleAsset"
                                                    sprDOA_Sheet1.Cells(13, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "CapGainUs50"
                                                    sprDOA_Sheet1.Cells(14, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "WDVLastDay"
                                                    sprDOA_Sheet1.Cells(15, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                            End Select
                                        Next
                                    End If
                                End If
                            Next
                        End If
                    ' Ships recognises only Rate20, which goes to column 7, the highest column
                    ' this method writes.
                    Case "Ships"
                        If SchemaNodeName.HasChildNodes Then

                            For j1 As Integer = 0 To SchemaNodeName.ChildNodes.Count - 1
                                Dim child As XmlNode = SchemaNodeName.ChildNodes(j1)
                                Dim col As Integer = 0
                                ' As in the other blocks, a rate name other than Rate20 keeps col
                                ' at 0, so its values go to column 0.
                                Select Case child.Name.Replace(strVar, "")
                                    Case "Rate20"
                                        col = 7
                                End Select

                                If child.HasChildNodes = True Then
                                    If child.ChildNodes(0).HasChildNodes = True Then
                                        For j2 As Integer = 0 To child.ChildNodes(0).ChildNodes.Count - 1
                                            ' The same sixteen-row mapping applies here; after
                                            ' this block, the only grid columns the method can
                                            ' have touched are 0 to 7.
                                            Select Case child.ChildNodes(0).ChildNodes(j2).Name.Replace(strVar, "")
                                                Case "WDVFirstDay"
                                                    sprDOA_Sheet1.Cells(0, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "AdditionsGrThan180Days"
                                                    sprDOA_Sheet1.Cells(1, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "RealizationTotalPeriod"
                                                    sprDOA_Sheet1.Cells(2, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "FullRateDeprAmt"
                                                    sprDOA_Sheet1.Cells(3, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "AdditionsLessThan180Days"
                                                    sprDOA_Sheet1.Cells(4, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "RealizationPeriodDuringYear"
                                                    sprDOA_Sheet1.Cells(5, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "HalfRateDeprAmt"
                                                    sprDOA_Sheet1.Cells(6, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "DepreciationAtFullRate"
                                                    sprDOA_Sheet1.Cells(7, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "DepreciationAtHalfRate"
                                                    sprDOA_Sheet1.Cells(8, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "TotalDepreciation"
                                                    sprDOA_Sheet1.Cells(9, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "DepDisAllowUs38_2"
                                                    sprDOA_Sheet1.Cells(10, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "NetAggregateDepreciation"
                                                    sprDOA_Sheet1.Cells(11, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "ProportionateAggDepreciation"
                                                    sprDOA_Sheet1.Cells(12, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "ExpdrOnTrforSaleAsset"
                                                    sprDOA_Sheet1.Cells(13, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "CapGainUs50"
                                                    sprDOA_Sheet1.Cells(14, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                                Case "WDVLastDay"
                                                    sprDOA_Sheet1.Cells(15, col).Text = child.ChildNodes(0).ChildNodes(j2).InnerText
                                            End Select
                                        Next
                                    End If
                                End If
                            Next
                        End If
                End Select
            Next
        End If
    End Sub
End Class
