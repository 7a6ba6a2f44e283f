' Reads a capital-gains schedule section from a loaded XML return and copies its values into the
' form's text boxes and spreadsheet grids. It finds the section with an XPath search built from
' the supplied prefix and root name. It then walks that section's direct children and acts on each
' child's element name with the prefix removed. Two sub-sections are passed to their own import
' routines on the same document. The rest are unpacked here: deduction details fill a grid that
' grows as needed, and loss and set-off figures land in fixed rows and columns by position.
' Resume-next error handling means a missing or malformed element leaves the affected control as
' it was while the import continues.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Callers pass strVar as the element-name prefix that nsmgr can resolve, plus the schedule's
    ''' root element name. XmlDoc and nsmgr are passed ByRef but are only read here. Nothing is
    ''' returned, and controls change only where a matching element exists, so earlier values stay
    ''' when the XML leaves a section out.
    ''' </summary>
    Private Sub ImportScheduleCGFor23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With resume-next handling, any exception skips just the failing statement and the loops
        ' carry on. Examples are reading InnerText from a child that Item(n) did not find, or
        ' CDate rejecting a date.
        On Error Resume Next
        ' indxTax is reused by all three inner loops and also serves as the grid row index for
        ' deduction detail rows.
        Dim indxTax As Integer
        Dim ChildNode As XmlNode
        Dim i As Integer
        Dim ChildNode2 As XmlNode
        Dim ChildNode1 As XmlNode
        ' The leading // matches the first element with this qualified name at any depth. If nsmgr
        ' cannot map the prefix in strVar, the selection raises an error that is skipped, so
        ' ChildNode stays Nothing and nothing is imported.
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ChildNode IsNot Nothing Then
            If ChildNode.HasChildNodes = True Then
                ' Direct children are handled in document order, so a repeated element name aimed
                ' at fixed cells overwrites the earlier element's values.
                For i = 0 To ChildNode.ChildNodes.Count - 1
                    ChildNode1 = ChildNode.ChildNodes(i)
                    If ChildNode1 IsNot Nothing Then
                        ' Stripping strVar from the name lets the case labels match unprefixed
                        ' names. Children that match no label, such as comments or unknown
                        ' elements, are ignored.
                        Select Case ChildNode1.Name.Replace(strVar, "")
                            Case "ShortTermCapGainFor23"
                                ' These two sub-sections go to their own import routines, which
                                ' receive the whole document and the element name rather than
                                ' ChildNode1.
                                Call ImportShortTermCapGainFor23(XmlDoc, strVar, "ShortTermCapGainFor23", nsmgr)
                            Case "LongTermCapGain23"
                                Call ImportLongTermCapGain23(XmlDoc, strVar, "LongTermCapGain23", nsmgr)
                            Case "TotScheduleCGFor23"
                                ' InnerText joins the text of all descendants, so this expects a
                                ' leaf element holding a single total.
                                txtTotalCG.Text = ChildNode1.InnerText
                            Case "DeducClaimInfo"
                                If ChildNode1.HasChildNodes = True Then
                                    For indxTax = 0 To ChildNode1.ChildNodes.Count - 1
                                        ChildNode2 = ChildNode1.ChildNodes(indxTax)
                                        If ChildNode2 IsNot Nothing Then
                                            Select Case ChildNode2.Name.Replace(strVar, "")
                                                Case "DeducClaimDtls"
                                                    ' Rows are indexed by the child's position within
                                                    ' DeducClaimInfo, and the grid gains a row whenever
                                                    ' that position reaches its last row, keeping one
                                                    ' spare row below the data. For example, with
                                                    ' RowCount 1 and indxTax 0, 0 >= 0 raises RowCount
                                                    ' to 2 before row 0 is filled. Siblings such as
                                                    ' TotDeductClaim also use up positions, so detail
                                                    ' elements placed after them leave gap rows.
                                                    If indxTax >= (sprCGDeduct_Sheet1.RowCount - 1) Then sprCGDeduct_Sheet1.RowCount = sprCGDeduct_Sheet1.RowCount + 1
                                                    ' Each detail element is read by position: children
                                                    ' 0 to 4 go to columns 0 to 4, whatever their names
                                                    ' are.
                                                    sprCGDeduct_Sheet1.Cells(indxTax, 0).Text = ChildNode2.ChildNodes.Item(0).InnerText
                                                    sprCGDeduct_Sheet1.Cells(indxTax, 1).Text = ChildNode2.ChildNodes.Item(1).InnerText
                                                    sprCGDeduct_Sheet1.Cells(indxTax, 2).Text = ChildNode2.ChildNodes.Item(2).InnerText
                                                    ' An empty date child leaves column 3 unchanged.
                                                    ' Otherwise CDate parses the text under the current
                                                    ' culture and the result is written back as
                                                    ' day/month/year.
                                                    If ChildNode2.ChildNodes.Item(3).InnerText <> "" Then sprCGDeduct_Sheet1.Cells(indxTax, 3).Text = Format(CDate(ChildNode2.ChildNodes.Item(3).InnerText), "dd/MM/yyyy")
                                                    sprCGDeduct_Sheet1.Cells(indxTax, 4).Text = ChildNode2.ChildNodes.Item(4).InnerText
                                                Case "TotDeductClaim"
                                                    txtTotalDeductClaim.Text = ChildNode2.InnerText
                                                Case "DeductPAN"
                                                    If ChildNode2.HasChildNodes = True Then
                                                        ' The PAN comes from the first child of DeductPAN.
                                                        ' An element with no children clears the box so that
                                                        ' a previous value does not linger.
                                                        txtDeductPAN.Text = ChildNode2.ChildNodes.Item(0).InnerText
                                                    Else
                                                        txtDeductPAN.Text = ""
                                                    End If

                                            End Select
                                        End If
                                    Next
                                End If
                            ' Loss set-off figures go into a fixed layout in which each element
                            ' name picks one row from 0 to 7. No rows are added here, so the code
                            ' relies on the rows already in the sheet.
                            Case "CurrYrLosses"
                                If ChildNode1.HasChildNodes = True Then
                                    For indxTax = 0 To ChildNode1.ChildNodes.Count - 1
                                        ChildNode2 = ChildNode1.ChildNodes(indxTax)
                                        If ChildNode2 IsNot Nothing Then
                                            Select Case ChildNode2.Name.Replace(strVar, "")
                                                Case "InLossSetOff"
                                                    ' In every case of this block the first child,
                                                    ' Item(0), is skipped and reading starts at Item(1).
                                                    ' Columns 0 and 1 are never written.
                                                    sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ChildNode2.ChildNodes.Item(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ChildNode2.ChildNodes.Item(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ChildNode2.ChildNodes.Item(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ChildNode2.ChildNodes.Item(4).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ChildNode2.ChildNodes.Item(5).InnerText
                                                ' Rows 1 to 3 take four children each, with the last
                                                ' one going to column 8. Each of rows 1 to 5 leaves
                                                ' the cell at column row-plus-2 unwritten.
                                                ' InStcg15Per, for instance, fills columns 2, 4, 5
                                                ' and 8 of row 1, leaving 3, 6 and 7 as they were.
                                                Case "InStcg15Per"
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ChildNode2.ChildNodes.Item(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 4).Text = ChildNode2.ChildNodes.Item(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Text = ChildNode2.ChildNodes.Item(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 8).Text = ChildNode2.ChildNodes.Item(4).InnerText
                                                Case "InStcg30Per"
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ChildNode2.ChildNodes.Item(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 3).Text = ChildNode2.ChildNodes.Item(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 5).Text = ChildNode2.ChildNodes.Item(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 8).Text = ChildNode2.ChildNodes.Item(4).InnerText
                                                Case "InStcgAppRate"
                                                    sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ChildNode2.ChildNodes.Item(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Text = ChildNode2.ChildNodes.Item(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(3, 4).Text = ChildNode2.ChildNodes.Item(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(3, 8).Text = ChildNode2.ChildNodes.Item(4).InnerText
                                                ' The two long-term rows read six children, Item(1)
                                                ' to Item(6). Row 4 skips only column 6 and row 5
                                                ' skips only column 7.
                                                Case "InLtcg10Per"
                                                    sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ChildNode2.ChildNodes.Item(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(4, 3).Text = ChildNode2.ChildNodes.Item(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(4, 4).Text = ChildNode2.ChildNodes.Item(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(4, 5).Text = ChildNode2.ChildNodes.Item(4).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Text = ChildNode2.ChildNodes.Item(5).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(4, 8).Text = ChildNode2.ChildNodes.Item(6).InnerText
                                                Case "InLtcg20Per"
                                                    sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ChildNode2.ChildNodes.Item(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(5, 3).Text = ChildNode2.ChildNodes.Item(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(5, 4).Text = ChildNode2.ChildNodes.Item(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(5, 5).Text = ChildNode2.ChildNodes.Item(4).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Text = ChildNode2.ChildNodes.Item(5).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(5, 8).Text = ChildNode2.ChildNodes.Item(6).InnerText
                                                ' The summary rows 6 and 7 put Item(1) to Item(5)
                                                ' into columns 3 to 7, the same span as row 0, and
                                                ' leave columns 2 and 8 untouched.
                                                Case "TotLossSetOff"
                                                    sprCGSetOffLOsses_Sheet1.Cells(6, 3).Text = ChildNode2.ChildNodes.Item(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(6, 4).Text = ChildNode2.ChildNodes.Item(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(6, 5).Text = ChildNode2.ChildNodes.Item(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(6, 6).Text = ChildNode2.ChildNodes.Item(4).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(6, 7).Text = ChildNode2.ChildNodes.Item(5).InnerText
                                                Case "LossRemainSetOff"
                                                    sprCGSetOffLOsses_Sheet1.Cells(7, 3).Text = ChildNode2.ChildNodes.Item(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(7, 4).Text = ChildNode2.ChildNodes.Item(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(7, 5).Text = ChildNode2.ChildNodes.Item(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(7, 6).Text = ChildNode2.ChildNodes.Item(4).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(7, 7).Text = ChildNode2.ChildNodes.Item(5).InnerText

                                            End Select
                                        End If
                                    Next
                                End If
                            ' Each accrual element holds its figures one level deeper than the
                            ' loss elements. The five grandchildren under its first child fill
                            ' columns 1 to 5 of the row picked by the element name, from 0 to 4.
                            ' Column 0 is never written.
                            Case "AccruOrRecOfCG"
                                If ChildNode1.HasChildNodes = True Then
                                    For indxTax = 0 To ChildNode1.ChildNodes.Count - 1
                                        ChildNode2 = ChildNode1.ChildNodes(indxTax)
                                        If ChildNode2 IsNot Nothing Then
                                            Select Case ChildNode2.Name.Replace(strVar, "")
                                                Case "ShortTermUnder15Per"
                                                    sprSetOffCY_Sheet1.Cells(0, 1).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 2).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 3).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 4).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(3).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 5).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(4).InnerText
                                                Case "ShortTermUnder30Per"
                                                    sprSetOffCY_Sheet1.Cells(1, 1).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 2).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 3).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 4).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(3).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 5).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(4).InnerText
                                                Case "ShortTermUnderAppRate"
                                                    sprSetOffCY_Sheet1.Cells(2, 1).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 2).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 3).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 4).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(3).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 5).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(4).InnerText
                                                Case "LongTermUnder10Per"
                                                    sprSetOffCY_Sheet1.Cells(3, 1).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 2).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 3).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 4).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(3).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 5).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(4).InnerText
                                                Case "LongTermUnder20Per"
                                                    sprSetOffCY_Sheet1.Cells(4, 1).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 2).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 3).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 4).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(3).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 5).Text = ChildNode2.ChildNodes.Item(0).ChildNodes.Item(4).InnerText
                                            End Select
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
