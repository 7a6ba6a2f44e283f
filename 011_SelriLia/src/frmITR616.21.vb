' Reads the capital-gains schedule of an XML return into this form's grid sheets and text boxes.
' ImportScheduleCGFor6 finds the ScheduleCG element, walks its direct children and picks a branch
' by element name with the strVar prefix text removed. The short-term and long-term sections go to
' other import methods, which receive the whole document. Deduction claims, current-year loss
' set-off and accrual rows are written straight into cells at fixed or positional coordinates.
' ImportCGDeduction is a separate helper that fills two columns of one given row. Both methods run
' under On Error Resume Next, so a missing or malformed node skips only the statement that failed.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.Data.OleDb

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies ExemptionSecCode into column 0 and ExemptionAmount into column 1 of the given Row,
    ''' and ignores other children. If a name repeats, the last one wins. RowCount is never changed
    ''' here, so the row's existence is left to the caller.
    ''' </summary>
    Private Sub ImportCGDeduction(ByRef spread As FarPoint.Win.Spread.SheetView, ByVal Row As Integer, ByVal strVar As String, ByVal RootNode As XmlNode)
        ' Any runtime error, such as a null node or a bad cell index, skips that statement and the
        ' loop carries on.
        On Error Resume Next
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes Then
            Dim BaseNode As XmlNode
            For NodeLevel2 As Integer = 0 To RootNode.ChildNodes.Count - 1
                BaseNode = RootNode.ChildNodes.Item(NodeLevel2)
                If Not BaseNode Is Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not just a leading
                    ' one. For example, with strVar "p:" the name "p:ExemptionAmount" becomes
                    ' "ExemptionAmount" and matches the second case.
                    Select Case BaseNode.Name.Replace(strVar, "")
                        Case "ExemptionSecCode"
                            spread.Cells(Row, 0).Text = BaseNode.InnerText
                        Case "ExemptionAmount"
                            spread.Cells(Row, 1).Text = BaseNode.InnerText
                    End Select
                End If
            Next NodeLevel2
        End If
    End Sub
    ''' <summary>
    ''' Fills the capital-gains area of the form from the document, using nsmgr to resolve the
    ''' prefix contained in strVar. Cells are only written, never cleared, so values already on the
    ''' sheets stay wherever the XML supplies nothing.
    ''' </summary>
    Private Sub ImportScheduleCGFor6(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, _
                              ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        On Error Resume Next
        ' The "//" path returns the first ScheduleCG anywhere in the document. If nothing matches,
        ' or the query throws and is skipped, RootNode stays Nothing and the method returns at
        ' once.
        Dim RootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCG", nsmgr)
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes Then
            Dim BaseNode As XmlNode
            ' Only direct children of ScheduleCG are examined, and their order in the XML does not
            ' matter because each name has its own branch.
            For NodeLevel2 As Integer = 0 To RootNode.ChildNodes.Count - 1
                BaseNode = RootNode.ChildNodes.Item(NodeLevel2)
                If Not BaseNode Is Nothing Then
                    Select Case BaseNode.Name.Replace(strVar, "")
                        Case "ShortTermCapGain"
                            ' Passes the whole document and an empty string, not BaseNode, so the
                            ' called method finds its own section.
                            ImportShortTermCapGainForITR6(XmlDoc, strVar, "", nsmgr)
                        Case "LongTermCapGain"
                            ImportLongTermCapGainITR6(XmlDoc, strVar, "", nsmgr)
                        Case "IncChargeableHeadCapGain"
                            ' Val reads the leading numeric part and returns 0 for text that does
                            ' not start with a number. The resulting Double is turned back into
                            ' text for the box because Option Strict is off.
                            txtTotalCG.Text = Val(BaseNode.InnerText)
                        Case "DeducClaimInfo"
                            If BaseNode.HasChildNodes Then
                                Dim CNode As XmlNode
                                ' ClaimNode is the child's position within DeducClaimInfo, and it
                                ' is used directly as the sheet row for that child's detail cells.
                                For ClaimNode As Integer = 0 To BaseNode.ChildNodes.Count - 1
                                    CNode = BaseNode.ChildNodes.Item(ClaimNode)
                                    If Not CNode Is Nothing Then
                                        ' One row is added for every non-null child, including
                                        ' TotDeductClaim and DeductPAN, and not only for claim
                                        ' details. For example, children DeducClaimDtls,
                                        ' DeducClaimDtls, TotDeductClaim, DeductPAN add four rows,
                                        ' and details are written to rows 0 and 1.
                                        sprCGDeduct_Sheet1.RowCount += 1
                                        Select Case CNode.Name.Replace(strVar, "")
                                            Case "DeducClaimDtls"
                                                ' Each detail child is matched by name, so the order
                                                ' inside DeducClaimDtls does not affect which column
                                                ' it fills.
                                                For R As Integer = 0 To CNode.ChildNodes.Count - 1
                                                    Select Case CNode.ChildNodes.Item(R).Name.Replace(strVar, "")
                                                        Case "DeductedSecCode"
                                                            sprCGDeduct_Sheet1.Cells(ClaimNode, 0).Text = CNode.ChildNodes.Item(R).InnerText
                                                        Case "AmtDeducted"
                                                            ' Numeric columns store Value, not Text, after Val
                                                            ' conversion, so an empty or non-numeric amount
                                                            ' becomes 0.
                                                            sprCGDeduct_Sheet1.Cells(ClaimNode, 1).Value = Val(CNode.ChildNodes.Item(R).InnerText)
                                                        Case "CostofAsset"
                                                            sprCGDeduct_Sheet1.Cells(ClaimNode, 2).Value = Val(CNode.ChildNodes.Item(R).InnerText)
                                                        Case "DateofAcquist"
                                                            ' IsDate checks the text with the current culture
                                                            ' before CDate runs. Text that is not a date leaves
                                                            ' column 3 untouched instead of raising an error.
                                                            If IsDate(CNode.ChildNodes.Item(R).InnerText) Then
                                                                ' Rewrites a parsed date as two-digit day, two-digit
                                                                ' month and four-digit year, separated by slashes.
                                                                sprCGDeduct_Sheet1.Cells(ClaimNode, 3).Text = CDate(CNode.ChildNodes.Item(R).InnerText).ToString("dd/MM/yyyy")
                                                            End If
                                                        Case "AmtDeposited"
                                                            sprCGDeduct_Sheet1.Cells(ClaimNode, 4).Value = Val(CNode.ChildNodes.Item(R).InnerText)
                                                    End Select
                                                Next R
                                            Case "TotDeductClaim"
                                                ' The total is copied as raw text without Val, so it
                                                ' is not normalised like the row amounts.
                                                txtTotalDeductClaim.Text = CNode.InnerText
                                            Case "DeductPAN"
                                                If CNode.HasChildNodes Then
                                                    ' For an element holding only text, child 0 is that
                                                    ' text node, so its InnerText is the element's
                                                    ' content.
                                                    txtDeductPAN.Text = CNode.ChildNodes.Item(0).InnerText
                                                Else
                                                    txtDeductPAN.Text = ""
                                                End If
                                        End Select
                                    End If
                                Next ClaimNode
                            End If
                        Case "CurrYrLosses"
                            If BaseNode.HasChildNodes Then
                                Dim CNode As XmlNode
                                ' Each loss row is matched by name to a fixed sheet row from 0 to
                                ' 7. Its values are read by child position starting at index 1, so
                                ' child 0 is never copied.
                                For LossNode As Integer = 0 To BaseNode.ChildNodes.Count - 1
                                    CNode = BaseNode.ChildNodes.Item(LossNode)
                                    If Not CNode Is Nothing Then
                                        Select Case CNode.Name.Replace(strVar, "")
                                            Case "InLossSetOff"
                                                ' Val stops at the first character it cannot parse,
                                                ' so "1,000" gives 1 and "abc" gives 0. A missing
                                                ' child position gives a null node, and the failed
                                                ' read skips only that cell.
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = Val(CNode.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = Val(CNode.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = Val(CNode.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = Val(CNode.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = Val(CNode.ChildNodes(5).InnerText)
                                            Case "InStcg15Per"
                                                ' For the rate rows (sheet rows 1 to 5), the column
                                                ' matching the row's own category is skipped,
                                                ' leaving a diagonal gap. Row 1 skips column 3, row
                                                ' 2 skips column 4, row 3 skips column 5, row 4
                                                ' skips column 6 and row 5 skips column 7. Column 2
                                                ' and column 8 carry the first and last values.
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = Val(CNode.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 4).Text = Val(CNode.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 5).Text = Val(CNode.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 8).Text = Val(CNode.ChildNodes(4).InnerText)
                                            Case "InStcg30Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = Val(CNode.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 3).Text = Val(CNode.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 5).Text = Val(CNode.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 8).Text = Val(CNode.ChildNodes(4).InnerText)
                                            Case "InStcgAppRate"
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = Val(CNode.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 3).Text = Val(CNode.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 4).Text = Val(CNode.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 8).Text = Val(CNode.ChildNodes(4).InnerText)
                                            Case "InLtcg10Per"
                                                ' The long-term rows read six positional children
                                                ' (indices 1 to 6), one more than the short-term
                                                ' rows. That lets them fill five of columns 2 to 7
                                                ' plus column 8.
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = Val(CNode.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 3).Text = Val(CNode.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 4).Text = Val(CNode.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 5).Text = Val(CNode.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Text = Val(CNode.ChildNodes(5).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 8).Text = Val(CNode.ChildNodes(6).InnerText)
                                            Case "InLtcg20Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = Val(CNode.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 3).Text = Val(CNode.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 4).Text = Val(CNode.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 5).Text = Val(CNode.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Text = Val(CNode.ChildNodes(5).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 8).Text = Val(CNode.ChildNodes(6).InnerText)
                                            Case "TotLossSetOff"
                                                ' The total and remaining rows fill columns 3 to 7
                                                ' from children 1 to 5, the same columns as the
                                                ' set-off row in sheet row 0.
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 3).Text = Val(CNode.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 4).Text = Val(CNode.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 5).Text = Val(CNode.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 6).Text = Val(CNode.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 7).Text = Val(CNode.ChildNodes(5).InnerText)
                                            Case "LossRemainSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 3).Text = Val(CNode.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 4).Text = Val(CNode.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 5).Text = Val(CNode.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 6).Text = Val(CNode.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 7).Text = Val(CNode.ChildNodes(5).InnerText)
                                        End Select
                                    End If
                                Next LossNode
                            End If
                        Case "AccruOrRecOfCG"
                            If BaseNode.HasChildNodes Then
                                Dim CNode As XmlNode
                                ' Each accrual category goes to its own sheet row (0 to 4)
                                ' whatever its position in the XML, and a repeated category
                                ' overwrites the earlier one.
                                For Node3 As Integer = 0 To BaseNode.ChildNodes.Count - 1
                                    CNode = BaseNode.ChildNodes.Item(Node3)
                                    If Not CNode Is Nothing Then
                                        Select Case CNode.Name.Replace(strVar, "")
                                            Case "ShortTermUnder15Per"
                                                ' Values come from the five children of the
                                                ' category's first child, are copied as raw text
                                                ' without Val, and go to columns 1 to 5. If that
                                                ' first child or one of its children is absent, only
                                                ' the affected cells are skipped.
                                                sprSetOffCY_Sheet1.Cells(0, 1).Text = CNode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(0, 2).Text = CNode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(0, 3).Text = CNode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(0, 4).Text = CNode.ChildNodes(0).ChildNodes(3).InnerText
                                                sprSetOffCY_Sheet1.Cells(0, 5).Text = CNode.ChildNodes(0).ChildNodes(4).InnerText
                                            Case "ShortTermUnder30Per"
                                                sprSetOffCY_Sheet1.Cells(1, 1).Text = CNode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(1, 2).Text = CNode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(1, 3).Text = CNode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(1, 4).Text = CNode.ChildNodes(0).ChildNodes(3).InnerText
                                                sprSetOffCY_Sheet1.Cells(1, 5).Text = CNode.ChildNodes(0).ChildNodes(4).InnerText
                                            Case "ShortTermUnderAppRate"
                                                sprSetOffCY_Sheet1.Cells(2, 1).Text = CNode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(2, 2).Text = CNode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(2, 3).Text = CNode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(2, 4).Text = CNode.ChildNodes(0).ChildNodes(3).InnerText
                                                sprSetOffCY_Sheet1.Cells(2, 5).Text = CNode.ChildNodes(0).ChildNodes(4).InnerText
                                            Case "LongTermUnder10Per"
                                                sprSetOffCY_Sheet1.Cells(3, 1).Text = CNode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(3, 2).Text = CNode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(3, 3).Text = CNode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(3, 4).Text = CNode.ChildNodes(0).ChildNodes(3).InnerText
                                                sprSetOffCY_Sheet1.Cells(3, 5).Text = CNode.ChildNodes(0).ChildNodes(4).InnerText
                                            Case "LongTermUnder20Per"
                                                sprSetOffCY_Sheet1.Cells(4, 1).Text = CNode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(4, 2).Text = CNode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(4, 3).Text = CNode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(4, 4).Text = CNode.ChildNodes(0).ChildNodes(3).InnerText
                                                sprSetOffCY_Sheet1.Cells(4, 5).Text = CNode.ChildNodes(0).ChildNodes(4).InnerText
                                        End Select
                                    End If
                                Next Node3
                            End If
                    End Select
                End If
            Next NodeLevel2
        End If
    End Sub
End Class
