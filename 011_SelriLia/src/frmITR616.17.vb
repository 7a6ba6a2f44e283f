' Imports a depreciation schedule from an XML document into the sprDOA_Sheet1 grid of the
' frmITR616 form. ImportScheduleDOA finds the schedule element by XPath and walks its asset-block
' children (Building, FurnitureFittings, IntangibleAssets, Ships). It maps each rate element under
' a block to a fixed second Cells index, and each field element under that rate element's first
' child to a fixed first index from 0 to 14. Names are matched after the caller's prefix string is
' stripped, so that prefix must match the one used in the XPath and registered in the namespace
' manager. Values go straight into the grid, nothing is returned, and errors are swallowed by On
' Error Resume Next.
Imports System.Xml
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads schedule values and writes them cell by cell into sprDOA_Sheet1. strVar is the element
    ''' prefix, for example "x:", which is put into the XPath and removed from every element name
    ''' before matching. RootNodeName is the schedule element's name without that prefix. With
    ''' strVar "x:" and RootNodeName "ScheduleDOA", the query is "//x:ScheduleDOA", and a child
    ''' named "x:Building" matches Case "Building". The grid is not cleared first, so cells the
    ''' document does not mention keep their old contents.
    ''' </summary>
    Private Sub ImportScheduleDOA(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Under Resume Next, a failing statement is skipped and execution goes on with the next
        ' one. An exception raised while an If condition is evaluated falls into that If's body.
        ' So a bad cell write or a malformed value never stops the import, but the failure also
        ' leaves no trace.
        On Error Resume Next
        Dim j As Integer
        Dim TmpNode As XmlNode
        Dim Xmlnode As XmlNode
        Dim ChkRtNdBal As Integer
        ' The "//" axis searches the whole document, and SelectSingleNode returns only the first
        ' match in document order, so at most one schedule element is imported. A prefix in strVar
        ' must be registered in nsmgr. If it is not, the query throws, Resume Next skips the
        ' assignment, TmpNode stays Nothing and the check below exits.
        TmpNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ChkRtNdBal = 0
        ' When no schedule element is found, the grid is left exactly as it was.
        If TmpNode Is Nothing Then
            Exit Sub
        End If
        j = 0

        ' HasChildNodes also counts text, whitespace and comment nodes, so the loop can visit
        ' non-element children. Their names, such as "#text", match no Case and are ignored.
        If TmpNode.HasChildNodes = True Then
            Dim ij As Integer
            ' Blocks are walked by index in document order. If a block name appears twice, the
            ' later block overwrites the cells written by the earlier one.
            For ij = 0 To TmpNode.ChildNodes.Count - 1
                Xmlnode = TmpNode.ChildNodes(ij)
                If Not Xmlnode Is Nothing Then
                    ' Replace removes every occurrence of strVar anywhere in the name, not only a
                    ' leading one. The remaining text must equal a Case label exactly, and blocks
                    ' with any other name are skipped.
                    Select Case Xmlnode.Name.Replace(strVar, "")

                        ' Building has three rate classes, each with its own second Cells index:
                        ' Rate5 goes to 1, Rate10 to 2 and Rate100 to 3.
                        Case "Building"
                            If Xmlnode.HasChildNodes = True Then

                                Dim ik As Integer
                                Dim ThisNode As XmlNode
                                ' Every child of the block is visited, including rate elements
                                ' whose names are not listed below.
                                For ik = 0 To Xmlnode.ChildNodes.Count - 1
                                    ThisNode = Xmlnode.ChildNodes(ik)
                                    Dim RowIndex As Integer
                                    ' This explicit reset is needed because a VB local declared
                                    ' inside a loop body without an initializer keeps its value
                                    ' from the previous iteration. Without it, an unrecognised
                                    ' rate element would write into the previous rate's cells.
                                    ' With it, any rate element whose name matches no Case writes
                                    ' to second index 0.
                                    RowIndex = 0
                                    Select Case ThisNode.Name.Replace(strVar, "")
                                        Case "Rate5"
                                            RowIndex = 1
                                        Case "Rate10"
                                            RowIndex = 2
                                        Case "Rate100"
                                            RowIndex = 3
                                    End Select
                                    ' Only the rate element's first child is read, and that
                                    ' child's own children supply the fields; later children of
                                    ' the rate element are ignored. If the first child is a text
                                    ' or comment node, its HasChildNodes is False and the rate
                                    ' element adds nothing.
                                    If ThisNode.HasChildNodes Then
                                        If ThisNode.ChildNodes(0).HasChildNodes Then
                                            Dim iz As Integer
                                            ' Each field name selects the first Cells index, from
                                            ' 0 to 14, in one fixed order shared by all four
                                            ' blocks. A field repeated within the same group
                                            ' overwrites its earlier value, and unknown field
                                            ' names are skipped.
                                            For iz = 0 To ThisNode.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case ThisNode.ChildNodes(0).ChildNodes(iz).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        ' Val parses the leading numeric part of the text
                                                        ' and returns a Double. "1500" gives 1500 and
                                                        ' "12.5abc" gives 12.5, while empty or non-numeric
                                                        ' text gives 0. So a missing amount is written as 0
                                                        ' rather than left blank.
                                                        sprDOA_Sheet1.Cells(0, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        ' This is the only field that is compared with what
                                                        ' the cell already holds. If the cell's current
                                                        ' value differs from the imported number, the
                                                        ' formula is cleared first, so the imported figure
                                                        ' replaces the computed one. If they are equal, the
                                                        ' formula stays in place and only the text is set.
                                                        ' For example, a cell showing 800 from a formula,
                                                        ' with 750 imported, loses its formula and shows
                                                        ' 750.
                                                        If Val(sprDOA_Sheet1.Cells(7, RowIndex).Value) <> Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText) Then
                                                            sprDOA_Sheet1.Cells(7, RowIndex).Formula = ""
                                                            ' The number goes in through Text, so the Double
                                                            ' from Val is converted to its string form and the
                                                            ' grid parses it from there.
                                                            sprDOA_Sheet1.Cells(7, RowIndex).Text = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                        Else
                                                            sprDOA_Sheet1.Cells(7, RowIndex).Text = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                        End If
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDOA_Sheet1.Cells(10, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "WDVLastDay"
                                                        ' WDVLastDay is the last of the fifteen field
                                                        ' indices; no field name maps beyond 14.
                                                        sprDOA_Sheet1.Cells(14, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                End Select
                                            Next iz
                                        End If
                                    End If
                                Next ik
                            End If

                        ' FurnitureFittings recognises only Rate10, which maps to second index 4.
                        ' Building's Rate10 maps to 2, so the index depends on the parent block as
                        ' well as on the rate name.
                        Case "FurnitureFittings"
                            If Xmlnode.HasChildNodes = True Then

                                Dim ik As Integer
                                Dim ThisNode As XmlNode
                                For ik = 0 To Xmlnode.ChildNodes.Count - 1
                                    ThisNode = Xmlnode.ChildNodes(ik)
                                    Dim RowIndex As Integer
                                    ' As in Building, the reset sends any rate element other than
                                    ' Rate10 to second index 0.
                                    RowIndex = 0
                                    Select Case ThisNode.Name.Replace(strVar, "")
                                        Case "Rate10"
                                            RowIndex = 4
                                    End Select
                                    If ThisNode.HasChildNodes Then
                                        ' The same two levels apply: rate element, then its first
                                        ' child, then the field elements.
                                        If ThisNode.ChildNodes(0).HasChildNodes Then
                                            Dim iz As Integer
                                            For iz = 0 To ThisNode.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case ThisNode.ChildNodes(0).ChildNodes(iz).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        ' Unlike the Building block, this write sets Value
                                                        ' directly, with no comparison and no formula
                                                        ' clearing.
                                                        sprDOA_Sheet1.Cells(7, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDOA_Sheet1.Cells(10, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(14, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                End Select
                                            Next iz
                                        End If
                                    End If
                                Next ik
                            End If

                        ' IntangibleAssets recognises only Rate25, which maps to second index 5.
                        ' Its fields are handled the same way as in the other blocks.
                        Case "IntangibleAssets"
                            If Xmlnode.HasChildNodes = True Then

                                Dim ik As Integer
                                Dim ThisNode As XmlNode
                                For ik = 0 To Xmlnode.ChildNodes.Count - 1
                                    ThisNode = Xmlnode.ChildNodes(ik)
                                    Dim RowIndex As Integer
                                    ' Any rate element other than Rate25 falls back to second
                                    ' index 0.
                                    RowIndex = 0
                                    Select Case ThisNode.Name.Replace(strVar, "")
                                        Case "Rate25"
                                            RowIndex = 5
                                    End Select
                                    If ThisNode.HasChildNodes Then
                                        If ThisNode.ChildNodes(0).HasChildNodes Then
                                            Dim iz As Integer
                                            For iz = 0 To ThisNode.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case ThisNode.ChildNodes(0).ChildNodes(iz).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDOA_Sheet1.Cells(10, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        sprDOA_Sheet1.Cells(12, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(14, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                End Select
                                            Next iz
                                        End If
                                    End If
                                Next ik
                            End If

                        ' Ships recognises only Rate20, which maps to second index 6.
                        Case "Ships"
                            If Xmlnode.HasChildNodes = True Then

                                Dim ik As Integer
                                Dim ThisNode As XmlNode
                                For ik = 0 To Xmlnode.ChildNodes.Count - 1
                                    ThisNode = Xmlnode.ChildNodes(ik)
                                    Dim RowIndex As Integer
                                    ' Any rate element other than Rate20 falls back to second
                                    ' index 0.
                                    RowIndex = 0
                                    Select Case ThisNode.Name.Replace(strVar, "")
                                        Case "Rate20"
                                            RowIndex = 6
                                    End Select
                                    If ThisNode.HasChildNodes Then
                                        If ThisNode.ChildNodes(0).HasChildNodes Then
                                            Dim iz As Integer
                                            For iz = 0 To ThisNode.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case ThisNode.ChildNodes(0).ChildNodes(iz).Name.Replace(strVar, "")
                                                    Case "WDVFirstDay"
                                                        sprDOA_Sheet1.Cells(0, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AdditionsGrThan180Days"
                                                        sprDOA_Sheet1.Cells(1, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "RealizationTotalPeriod"
                                                        sprDOA_Sheet1.Cells(2, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "FullRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(3, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AdditionsLessThan180Days"
                                                        sprDOA_Sheet1.Cells(4, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "RealizationPeriodDuringYear"
                                                        sprDOA_Sheet1.Cells(5, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "HalfRateDeprAmt"
                                                        sprDOA_Sheet1.Cells(6, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "DepreciationAtFullRate"
                                                        sprDOA_Sheet1.Cells(7, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "DepreciationAtHalfRate"
                                                        sprDOA_Sheet1.Cells(8, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        sprDOA_Sheet1.Cells(9, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        sprDOA_Sheet1.Cells(10, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "TotalDepreciation"
                                                        sprDOA_Sheet1.Cells(11, RowIndex).Value = Val(ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        ' The last three Ships fields receive the raw
                                                        ' InnerText string without Val. Text such as
                                                        ' "1,200", or an empty string, reaches the cell as
                                                        ' written instead of becoming a number or 0. The
                                                        ' parentheses on the next two lines do not convert
                                                        ' anything.
                                                        sprDOA_Sheet1.Cells(12, RowIndex).Value = ThisNode.ChildNodes(0).ChildNodes(iz).InnerText
                                                    Case "CapGainUs50"
                                                        sprDOA_Sheet1.Cells(13, RowIndex).Value = (ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                    Case "WDVLastDay"
                                                        sprDOA_Sheet1.Cells(14, RowIndex).Value = (ThisNode.ChildNodes(0).ChildNodes(iz).InnerText)
                                                End Select
                                            Next iz
                                        End If
                                    End If
                                Next ik
                            End If
                    End Select
                End If
            Next ij
        End If
    End Sub
End Class
