' Loads one depreciation schedule from an XmlDocument into the sprDOA grid of the frmITR4 form.
' ImportScheduleDOA finds the schedule's root element with an XPath query and walks its
' asset-block children (Building, FurnitureFittings, IntangibleAssets, Ships). Within each block
' it maps every rate element to a grid column, then copies the text of each recognised field
' element into a fixed row of that column. The prefix passed as strVar is put in front of the root
' name in the query and also stripped from every element name before comparison, so callers must
' pass the same prefix that the document and namespace manager use. Nothing is returned, and the
' only state written is sprDOA_Sheet1.
#Region "Imports"
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine
Imports FarPoint.Win
Imports CrystalDecisions.Windows.Forms
Imports SelriLia.ClsGlobal
#End Region

Partial Public Class frmITR4
    Inherits Form

#Region "XML Report Functions"

    ''' <summary>
    ''' The caller supplies the loaded document, the element prefix, the schedule's root element
    ''' name and a namespace manager that can resolve that prefix in XPath. The grid column comes
    ''' from the asset block plus the rate element, and the row comes from the field element name.
    ''' Values are written as raw text, with no numeric parsing or validation, so whatever the XML
    ''' holds appears in the cell exactly as written.
    ''' </summary>
    Private Sub ImportScheduleDOA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Under On Error Resume Next, any runtime error, such as a bad cell index or a failed
        ' query, is swallowed and execution carries on with the following statement. A malformed
        ' document can therefore leave the grid partly filled without any message reaching the
        ' caller.
        On Error Resume Next

        ' The "//" axis matches the element anywhere in the document, and SelectSingleNode takes
        ' only the first match in document order, so a second copy of the schedule is ignored. If
        ' the prefix is not registered in nsmgr the query throws; node then stays Nothing under
        ' the error handler and the check below exits.
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim Counter As Integer = 0
        ' When the schedule is missing, nothing is written and the cells keep whatever they held
        ' before.
        If node Is Nothing Then Exit Sub
        Dim RowCounter As Integer = 0
        ' Every direct child is visited in turn. Children whose stripped names match none of the
        ' four blocks below are passed over, and because each block is chosen by name, the order
        ' of blocks in the XML does not matter.
        If node.HasChildNodes Then
            Dim mainNode As XmlNode
            For intCtr As Integer = 0 To node.ChildNodes.Count - 1
                mainNode = node.ChildNodes(intCtr)
                If mainNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not only a leading
                    ' one. For example, a prefix "p:" turns "p:Building" into "Building", so the
                    ' Case labels compare against the bare local name.
                    Select Case mainNode.Name.Replace(strVar, "")
                        ' Building is the only block with three rate columns: Rate5 goes to column
                        ' 1, Rate10 to column 2 and Rate100 to column 3. The other blocks each
                        ' fill a single column from 4 to 6, so the sheet needs at least seven
                        ' columns.
                        Case "Building"
                            If mainNode.HasChildNodes Then
                                For i As Integer = 0 To mainNode.ChildNodes.Count - 1
                                    Dim HRChildNode As XmlNode = mainNode.ChildNodes(i)
                                    Dim intCtr1 As Integer = 0
                                    ' The stripped name of the rate element picks the column.
                                    ' Every rate child of the block is visited, so a Building
                                    ' block holding both Rate5 and Rate10 fills columns 1 and 2 in
                                    ' one pass.
                                    Select Case HRChildNode.Name.Replace(strVar, "")
                                        Case "Rate5"
                                            intCtr1 = 1
                                        Case "Rate10"
                                            intCtr1 = 2
                                        Case "Rate100"
                                            intCtr1 = 3
                                    End Select
                                    ' Only the first child of the rate element is read. The field
                                    ' values sit one level lower, inside that single wrapper
                                    ' element, and any later siblings of the wrapper are skipped.
                                    ' A rate element with no children, or with an empty wrapper,
                                    ' writes nothing.
                                    If HRChildNode.HasChildNodes Then
                                        If HRChildNode.ChildNodes(0).HasChildNodes Then
                                            ' Each field element is matched by name to a fixed row
                                            ' from 0 to 14, so the sheet needs at least fifteen
                                            ' rows. Field elements may come in any order and
                                            ' unknown ones are ignored. If the same field appears
                                            ' twice, the later text overwrites the earlier text in
                                            ' the same cell.
                                            For j As Integer = 0 To HRChildNode.ChildNodes(0).ChildNodes.Count - 1
                                                ' Field names are stripped the same way as block and
                                                ' rate names. A field written without the prefix
                                                ' therefore still matches, while one carrying a
                                                ' different prefix does not.
                                                Select Case HRChildNode.ChildNodes(0).ChildNodes(j).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Worked example: a Building block holding Rate10,
                                                        ' whose wrapper holds WDVFirstDay with text 5000,
                                                        ' gives intCtr1 = 2 and row 0, so Cells(0, 2).Text
                                                        ' becomes "5000". InnerText joins all descendant
                                                        ' text, so any nested markup under a field is
                                                        ' flattened into one string.
                                                        sprDOA_Sheet1.Cells(0, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        sprDOA_Sheet1.Cells(10, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "WDVLastDay"
                                                        ' WDVLastDay fills the last row, 14. A field that is
                                                        ' absent from the XML leaves its cell unchanged
                                                        ' rather than cleared, so a second import over an
                                                        ' older one can mix values from both.
                                                        sprDOA_Sheet1.Cells(14, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        ' The furniture and fittings block uses the same row mapping as Building
                        ' but has only one rate column. Each grid row holds one field for every
                        ' column, so the row number given to each field tag must stay identical in
                        ' all four blocks. Otherwise one column would no longer line up with the
                        ' others.
                        Case "FurnitureFittings"
                            If mainNode.HasChildNodes Then
                                For i As Integer = 0 To mainNode.ChildNodes.Count - 1
                                    Dim HRChildNode As XmlNode = mainNode.ChildNodes(i)
                                    Dim intCtr1 As Integer = 0
                                    ' Only Rate10 is recognised in this block, and it goes to
                                    ' column 4.
                                    Select Case HRChildNode.Name.Replace(strVar, "")
                                        Case "Rate10"
                                            intCtr1 = 4
                                    End Select
                                    ' The same wrapper rule as in Building applies: values are
                                    ' read only from the first child of the rate element.
                                    If HRChildNode.HasChildNodes Then
                                        If HRChildNode.ChildNodes(0).HasChildNodes Then
                                            For j As Integer = 0 To HRChildNode.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case HRChildNode.ChildNodes(0).ChildNodes(j).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        sprDOA_Sheet1.Cells(10, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(14, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If

                        ' The intangible assets block sends its Rate25 element to column 5, using
                        ' the same fifteen-row field layout.
                        Case "IntangibleAssets"
                            If mainNode.HasChildNodes Then
                                For i As Integer = 0 To mainNode.ChildNodes.Count - 1
                                    Dim HRChildNode As XmlNode = mainNode.ChildNodes(i)
                                    Dim intCtr1 As Integer = 0
                                    Select Case HRChildNode.Name.Replace(strVar, "")
                                        Case "Rate25"
                                            intCtr1 = 5
                                    End Select
                                    If HRChildNode.HasChildNodes Then
                                        If HRChildNode.ChildNodes(0).HasChildNodes Then
                                            ' This row mapping repeats the Building list. A new
                                            ' field tag must be added to all four lists before it
                                            ' can appear in every column.
                                            For j As Integer = 0 To HRChildNode.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case HRChildNode.ChildNodes(0).ChildNodes(j).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        sprDOA_Sheet1.Cells(10, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(14, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                        ' Ships is the last block handled. Its Rate20 element fills column 6, the
                        ' rightmost column this method writes.
                        Case "Ships"
                            If mainNode.HasChildNodes Then
                                For i As Integer = 0 To mainNode.ChildNodes.Count - 1
                                    Dim HRChildNode As XmlNode = mainNode.ChildNodes(i)
                                    Dim intCtr1 As Integer = 0
                                    Select Case HRChildNode.Name.Replace(strVar, "")
                                        Case "Rate20"
                                            intCtr1 = 6
                                    End Select
                                    If HRChildNode.HasChildNodes Then
                                        If HRChildNode.ChildNodes(0).HasChildNodes Then
                                            ' This field loop is identical to the other blocks:
                                            ' field names map to rows 0 through 14, and their text
                                            ' is copied unchanged into column 6.
                                            For j As Integer = 0 To HRChildNode.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case HRChildNode.ChildNodes(0).ChildNodes(j).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "RealizationPeriodLessThan180days"
                                                        sprDOA_Sheet1.Cells(5, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        sprDOA_Sheet1.Cells(10, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
                                                    Case "WDVLastDay"
                                                        ' After WDVLastDay the loop moves on to any
                                                        ' remaining sibling fields. The method ends once
                                                        ' every child of the schedule root has been visited,
                                                        ' and it computes no totals itself.
                                                        sprDOA_Sheet1.Cells(14, intCtr1).Text = HRChildNode.ChildNodes(0).ChildNodes(j).InnerText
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

#End Region

End Class
