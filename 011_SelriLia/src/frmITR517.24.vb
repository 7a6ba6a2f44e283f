' Fills the depreciation grid on sprDOA_Sheet1 from the ScheduleDOA element of the XML document
' held in XmlDoc, using nsmgr and the strVar prefix. ImportScheduleDOA works through three levels.
' Asset sections choose a group, rate elements inside a section choose a grid column, and field
' elements under the rate element's first child choose a grid row. Every value passes through Val
' before it reaches a cell, so cells get numbers written as text. XmlDoc, nsmgr and strVar must
' hold the loaded document, namespace manager and prefix before the call, and the method only
' writes cells and never clears them.
Imports System.Xml
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies each recognised ScheduleDOA value into the grid. Building maps Rate5, Rate10 and
    ''' Rate100 to columns 1, 2 and 3. FurnitureFittings maps Rate10 to column 4, IntangibleAssets
    ''' maps Rate25 to column 5, and Ships maps Rate20 to column 6. Rows 0 to 12 follow the fixed
    ''' field order in each inner Select Case. A cell whose field is absent from the XML keeps its
    ''' earlier text, so a caller that needs an empty grid has to clear it first.
    ''' </summary>
    Private Sub ImportScheduleDOA()
        ' With Resume Next, a failing statement is skipped and execution continues with the next
        ' one. A malformed node or a bad cell write then drops only that value instead of stopping
        ' the import, and no error ever reaches the caller.
        On Error Resume Next
        ' The // axis searches the whole document, and SelectSingleNode returns only the first
        ' match, so any later ScheduleDOA element is ignored. If the query raises an error, Resume
        ' Next leaves DoaNode as Nothing and the next line exits.
        Dim DoaNode As Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDOA", nsmgr)
        ' Base row for the thirteen field rows. It stays 0 throughout, so fields land in rows 0 to
        ' 12.
        Dim Idx As Integer = 0
        ' With no ScheduleDOA element there is nothing to import, and the grid is left as it was.
        If DoaNode Is Nothing Then Exit Sub
        Dim Count As Integer = 0
        If DoaNode.HasChildNodes Then
            Dim SecNode As XmlNode
            ' Each child of ScheduleDOA is treated as an asset section. Sections with names other
            ' than the four handled below, and text or comment nodes, fall through the Select Case
            ' and write nothing.
            For intCtr = 0 To DoaNode.ChildNodes.Count - 1
                SecNode = DoaNode.ChildNodes(intCtr)
                If SecNode IsNot Nothing Then
                    ' Removing strVar from the element name lets the Case labels be bare names
                    ' while the document's elements carry the prefix. Replace strips every
                    ' occurrence of strVar in the name, not only a leading one.
                    Select Case SecNode.Name.Replace(strVar, "")
                        ' Building is the only section with three recognised rate blocks, and it
                        ' fills columns 1 to 3.
                        Case "Building"
                            If SecNode.HasChildNodes Then
                                For intCtr1 = 0 To SecNode.ChildNodes.Count - 1
                                    Dim BlockRate As XmlNode = SecNode.ChildNodes(intCtr1)
                                    Dim Jdx As Integer = 0
                                    ' Maps the rate element to its grid column. Jdx is reset to 0
                                    ' for each block, so a rate name that is not recognised is not
                                    ' skipped; its fields are written into column 0. For example,
                                    ' a Building/Rate15 block would fill rows 0 to 12 of column 0.
                                    Select Case BlockRate.Name.Replace(strVar, "")
                                        Case "Rate5"
                                            Jdx = 1
                                        Case "Rate10"
                                            Jdx = 2
                                        Case "Rate100"
                                            Jdx = 3
                                    End Select
                                    If BlockRate.HasChildNodes Then
                                        ' Only the first child of the rate element is read, and
                                        ' its children are the individual field elements. Any
                                        ' further children of the rate element are ignored. If
                                        ' that first child has no children of its own, such as a
                                        ' text node, nothing is written for the block.
                                        If BlockRate.ChildNodes(0).HasChildNodes Then
                                            For intCtr2 = 0 To BlockRate.ChildNodes(0).ChildNodes.Count - 1
                                                ' Each field name fixes a row offset from Idx. If a
                                                ' field appears twice in the same block, the later
                                                ' value overwrites the earlier one, and unknown
                                                ' field names write nothing.
                                                Select Case BlockRate.ChildNodes(0).ChildNodes(intCtr2).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Val parses the leading numeric part of InnerText
                                                        ' and gives 0 when there is none. "1500" gives 1500,
                                                        ' "12,500" gives 12 because the comma stops parsing,
                                                        ' and an empty element gives 0, which is written as
                                                        ' "0" rather than left blank.
                                                        sprDOA_Sheet1.Cells(Idx, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "AdditionsGrThan180Days"
                                                        ' Rows 1 to 3 and rows 4 to 6 form two parallel
                                                        ' groups of additions, realization and rate amount.
                                                        ' AdditionsGrThan180Days, RealizationTotalPeriod and
                                                        ' FullRateDeprAmt come first, then
                                                        ' AdditionsLessThan180Days,
                                                        ' RealizationPeriodDuringYear and HalfRateDeprAmt.
                                                        sprDOA_Sheet1.Cells(Idx + 1, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(Idx + 2, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(Idx + 3, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(Idx + 4, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(Idx + 5, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(Idx + 6, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "DepreciationAtFullRate"
                                                        ' Rows 7 to 9 take the depreciation figures as
                                                        ' supplied. TotalDepreciation is copied from the
                                                        ' XML, not computed from rows 7 and 8, so the grid
                                                        ' shows whatever total the file carries.
                                                        sprDOA_Sheet1.Cells(Idx + 7, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(Idx + 8, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(Idx + 9, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(Idx + 10, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(Idx + 11, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "WDVLastDay"
                                                        ' WDVLastDay takes the last row, 12, so a complete
                                                        ' block fills its column from row 0 to row 12.
                                                        sprDOA_Sheet1.Cells(Idx + 12, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next intCtr1
                            End If

                        ' FurnitureFittings repeats the Building logic with a single recognised
                        ' block. Only Rate10 maps, to column 4, and any other rate name falls to
                        ' column 0.
                        Case "FurnitureFittings"
                            If SecNode.HasChildNodes Then
                                For intCtr1 = 0 To SecNode.ChildNodes.Count - 1
                                    Dim BlockRate As XmlNode = SecNode.ChildNodes(intCtr1)
                                    Dim Jdx As Integer = 0
                                    ' Rate10 also appears under Building, where it maps to column
                                    ' 2. The column depends on both section and rate, which is why
                                    ' each section keeps its own rate-to-column Select Case.
                                    Select Case BlockRate.Name.Replace(strVar, "")
                                        Case "Rate10"
                                            Jdx = 4
                                    End Select
                                    If BlockRate.HasChildNodes Then
                                        If BlockRate.ChildNodes(0).HasChildNodes Then
                                            For intCtr2 = 0 To BlockRate.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case BlockRate.ChildNodes(0).ChildNodes(intCtr2).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(Idx, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(Idx + 1, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(Idx + 2, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(Idx + 3, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(Idx + 4, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(Idx + 5, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(Idx + 6, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(Idx + 7, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(Idx + 8, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(Idx + 9, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(Idx + 10, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(Idx + 11, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(Idx + 12, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next intCtr1
                            End If

                        ' IntangibleAssets sends Rate25 to column 5, with the same thirteen-row
                        ' layout as the other sections.
                        Case "IntangibleAssets"
                            If SecNode.HasChildNodes Then
                                For intCtr1 = 0 To SecNode.ChildNodes.Count - 1
                                    Dim BlockRate As XmlNode = SecNode.ChildNodes(intCtr1)
                                    Dim Jdx As Integer = 0
                                    Select Case BlockRate.Name.Replace(strVar, "")
                                        Case "Rate25"
                                            Jdx = 5
                                    End Select
                                    If BlockRate.HasChildNodes Then
                                        If BlockRate.ChildNodes(0).HasChildNodes Then
                                            ' This field-to-row table repeats the same thirteen
                                            ' entries found in the other three sections. A new
                                            ' field has to be added to all four copies to appear
                                            ' in every column.
                                            For intCtr2 = 0 To BlockRate.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case BlockRate.ChildNodes(0).ChildNodes(intCtr2).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(Idx, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(Idx + 1, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(Idx + 2, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(Idx + 3, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(Idx + 4, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(Idx + 5, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(Idx + 6, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(Idx + 7, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(Idx + 8, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(Idx + 9, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(Idx + 10, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(Idx + 11, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(Idx + 12, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next intCtr1
                            End If

                        ' Ships sends Rate20 to column 6, the highest column this method writes.
                        Case "Ships"
                            If SecNode.HasChildNodes Then
                                For intCtr1 = 0 To SecNode.ChildNodes.Count - 1
                                    Dim BlockRate As XmlNode = SecNode.ChildNodes(intCtr1)
                                    Dim Jdx As Integer = 0
                                    ' Jdx 0 again catches any other rate name under Ships. Such a
                                    ' block shares column 0 with unrecognised blocks from earlier
                                    ' sections and can overwrite their values.
                                    Select Case BlockRate.Name.Replace(strVar, "")
                                        Case "Rate20"
                                            Jdx = 6
                                    End Select
                                    If BlockRate.HasChildNodes Then
                                        If BlockRate.ChildNodes(0).HasChildNodes Then
                                            For intCtr2 = 0 To BlockRate.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case BlockRate.ChildNodes(0).ChildNodes(intCtr2).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(Idx, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(Idx + 1, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(Idx + 2, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(Idx + 3, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(Idx + 4, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(Idx + 5, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(Idx + 6, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(Idx + 7, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(Idx + 8, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(Idx + 9, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(Idx + 10, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(Idx + 11, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)

                                                    Case "WDVLastDay"
                                                        ' This is the last cell the method can write, row 12
                                                        ' of column 6. Once the loops end nothing else
                                                        ' touches the grid, and no totals or recalculation
                                                        ' are done here.
                                                        sprDOA_Sheet1.Cells(Idx + 12, Jdx).Text = Val(BlockRate.ChildNodes(0).ChildNodes(intCtr2).InnerText)
                                                End Select
                                            Next
                                        End If
                                    End If
                                Next intCtr1
                            End If

                    End Select
                End If
            Next intCtr
        End If

    End Sub

End Class
