' Loads three income-tax schedule grids from an imported XML document. Each method finds one root
' element by XPath, walks its repeating child elements and writes their leaf values as text into
' fixed columns of one FarPoint Spread sheet, one row per child position. All three share the same
' inputs: the document, a namespace manager and a name prefix that is added to the root name for
' the search and removed from every child name before comparing. A sheet grows only when the XML
' holds more than three rows, and after filling, each method calls its grid's Change handler
' directly with a synthetic event.
Imports System.Xml

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprTDS16A_Sheet1 from the root's children. Row i is fed by child i, so a root child
    ''' whose name is not TDSonOthThanSal still takes a row index and leaves that row as it was.
    ''' Element names not listed in a Select Case are skipped without error.
    ''' </summary>
    Private Sub ImportScheduleTDS2(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim nRowts As Integer = 0
        ' The "//" axis searches the whole document and only the first match is used. If strVar
        ' carries a namespace prefix, nsmgr must map that prefix or the query cannot be evaluated.
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim chNode As XmlNode
        Dim chNodeVar As String
        ' With no root element the method leaves before the Change call at the end, so the grid
        ' and anything that handler derives stay untouched.
        If node Is Nothing Then
            Exit Sub
        Else
            If node.HasChildNodes Then
                ' Rows are added only for more than three entries. Example: 5 children set
                ' RowCount to 5 and fill rows 0 to 4. With 2 children RowCount is kept, rows 0 and
                ' 1 are overwritten and any later rows keep their old text, so the sheet must
                ' already have enough rows.
                If node.ChildNodes.Count > 3 Then
                    sprTDS16A_Sheet1.RowCount = node.ChildNodes.Count
                End If

                For i As Integer = 0 To node.ChildNodes.Count - 1
                    chNode = node.ChildNodes(i)
                    If chNode IsNot Nothing Then
                        ' Replace removes every occurrence of strVar from the name, not just a
                        ' leading one. With strVar "x:", a child "x:TDSonOthThanSal" compares as
                        ' "TDSonOthThanSal".
                        chNodeVar = chNode.Name.Replace(strVar, "")
                        Select Case chNodeVar
                            Case "TDSonOthThanSal"
                                If chNode.HasChildNodes Then
                                    Dim ChChNode As XmlNode
                                    Dim ChChNodeVar As String
                                    For Q As Integer = 0 To chNode.ChildNodes.Count - 1
                                        ChChNode = chNode.ChildNodes(Q)

                                        If ChChNode IsNot Nothing Then
                                            ChChNodeVar = ChChNode.Name.Replace(strVar, "")
                                            Select Case ChChNodeVar
                                                Case "TDSCreditName"
                                                    ' ChildNodes(0) is the element's text content. The
                                                    ' single-letter codes are turned into the display
                                                    ' labels the grid column shows, and any other code
                                                    ' clears the cell.
                                                    If ChChNode.ChildNodes(0).InnerText = "S" Then
                                                        sprTDS16A_Sheet1.Cells(i, 0).Text = "S - Self"
                                                    ElseIf ChChNode.ChildNodes(0).InnerText = "O" Then
                                                        sprTDS16A_Sheet1.Cells(i, 0).Text = "O - Other PAN"
                                                    Else
                                                        sprTDS16A_Sheet1.Cells(i, 0).Text = ""
                                                    End If
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' The two values are taken by position, not by name:
                                                    ' the first child of this element goes to column 1
                                                    ' and the second to column 2, so reordering them in
                                                    ' the XML swaps the columns.
                                                    sprTDS16A_Sheet1.Cells(i, 1).Text = IIf(ChChNode.ChildNodes(0) Is Nothing, 0, ChChNode.ChildNodes(0).InnerText)
                                                    sprTDS16A_Sheet1.Cells(i, 2).Text = IIf(ChChNode.ChildNodes(1) Is Nothing, 0, ChChNode.ChildNodes(1).InnerText)

                                                Case "UniqueTDSCerNo"
                                                    sprTDS16A_Sheet1.Cells(i, 3).Text = ChChNode.InnerText
                                                Case "DeductedYr"
                                                    sprTDS16A_Sheet1.Cells(i, 4).Text = ChChNode.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    sprTDS16A_Sheet1.Cells(i, 5).Text = ChChNode.InnerText
                                                Case "TaxDeductCreditDtls"
                                                    ' Entries here are matched by name, so their order
                                                    ' in the XML does not matter. The four deducted
                                                    ' amounts land in columns 6 to 9 and the four
                                                    ' claimed amounts in columns 10 to 13. A missing
                                                    ' entry leaves its cell unchanged.
                                                    For l As Integer = 0 To ChChNode.ChildNodes.Count - 1

                                                        Dim Quest As String = ChChNode.ChildNodes(l).Name.Replace(strVar, "")
                                                        Select Case Quest
                                                            Case "TaxDeductedOwnHands"
                                                                sprTDS16A_Sheet1.Cells(i, 6).Text = ChChNode.ChildNodes(l).InnerText
                                                            Case "TaxDeductedIncome"
                                                                sprTDS16A_Sheet1.Cells(i, 7).Text = ChChNode.ChildNodes(l).InnerText

                                                            Case "TaxDeductedTDS"
                                                                sprTDS16A_Sheet1.Cells(i, 8).Text = ChChNode.ChildNodes(l).InnerText
                                                            Case "TaxDeductedSpouseOthPrsnPAN"
                                                                sprTDS16A_Sheet1.Cells(i, 9).Text = ChChNode.ChildNodes(l).InnerText

                                                            Case "TaxClaimedOwnHands"
                                                                sprTDS16A_Sheet1.Cells(i, 10).Text = ChChNode.ChildNodes(l).InnerText
                                                            Case "TaxClaimedIncome"
                                                                sprTDS16A_Sheet1.Cells(i, 11).Text = ChChNode.ChildNodes(l).InnerText

                                                            Case "TaxClaimedTDS"
                                                                sprTDS16A_Sheet1.Cells(i, 12).Text = ChChNode.ChildNodes(l).InnerText
                                                            Case "TaxClaimedSpouseOthPrsnPAN"
                                                                sprTDS16A_Sheet1.Cells(i, 13).Text = ChChNode.ChildNodes(l).InnerText

                                                        End Select

                                                    Next
                                                ' Column 14 is the last column written for this
                                                ' sheet.
                                                Case "AmtCarriedFwd"
                                                    sprTDS16A_Sheet1.Cells(i, 14).Text = ChChNode.InnerText

                                            End Select

                                        End If
                                    Next

                                End If

                        End Select
                    End If

                Next
            End If
        End If
        ' The grid's Change handler is called directly, as if cell (0,0) had been edited, so it
        ' runs once after the whole load instead of once per cell.
        sprTDS16A_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))

    End Sub
    ''' <summary>
    ''' Same walk as ImportScheduleTDS2 but writes into sprTDS26QB_Sheet1 and expects different
    ''' element names for the row and the deductor block. The column layout 0 to 14 is the same, so
    ''' a change to one method's columns usually needs the matching change here.
    ''' </summary>
    Private Sub ImportScheduleTDS3(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim chNode As XmlNode
        Dim chNodeVar As String
        If node Is Nothing Then
            Exit Sub
        Else
            If node.HasChildNodes Then
                If node.ChildNodes.Count > 3 Then
                    ' The rule for more than three entries is the same as in ImportScheduleTDS2.
                    ' Example: 4 children set RowCount to 4, and 3 children keep the current
                    ' count.
                    sprTDS26QB_Sheet1.RowCount = node.ChildNodes.Count
                End If

                For i As Integer = 0 To node.ChildNodes.Count - 1
                    chNode = node.ChildNodes(i)
                    If chNode IsNot Nothing Then
                        chNodeVar = chNode.Name.Replace(strVar, "")
                        Select Case chNodeVar
                            ' Only children named TDS3onOthThanSal fill a row. A root child named
                            ' TDSonOthThanSal is ignored here but still uses its row index.
                            Case "TDS3onOthThanSal"
                                If chNode.HasChildNodes Then
                                    Dim ChChNode As XmlNode
                                    Dim ChChNodeVar As String
                                    For Q As Integer = 0 To chNode.ChildNodes.Count - 1
                                        ChChNode = chNode.ChildNodes(Q)

                                        If ChChNode IsNot Nothing Then
                                            ChChNodeVar = ChChNode.Name.Replace(strVar, "")
                                            Select Case ChChNodeVar
                                                Case "TDSCreditName"
                                                    If ChChNode.ChildNodes(0).InnerText = "S" Then
                                                        sprTDS26QB_Sheet1.Cells(i, 0).Text = "S - Self"
                                                    ElseIf ChChNode.ChildNodes(0).InnerText = "O" Then
                                                        sprTDS26QB_Sheet1.Cells(i, 0).Text = "O - Other PAN"
                                                    Else
                                                        sprTDS26QB_Sheet1.Cells(i, 0).Text = ""
                                                    End If
                                                ' The deductor block here carries the Tds3 suffix,
                                                ' and its first two children go to columns 1 and 2
                                                ' by position.
                                                Case "EmployerOrDeductorOrCollectDetlTds3"
                                                    sprTDS26QB_Sheet1.Cells(i, 1).Text = IIf(ChChNode.ChildNodes(0) Is Nothing, 0, ChChNode.ChildNodes(0).InnerText)
                                                    sprTDS26QB_Sheet1.Cells(i, 2).Text = IIf(ChChNode.ChildNodes(1) Is Nothing, 0, ChChNode.ChildNodes(1).InnerText)

                                                Case "UniqueTDSCerNo"
                                                    sprTDS26QB_Sheet1.Cells(i, 3).Text = ChChNode.InnerText
                                                Case "DeductedYr"
                                                    sprTDS26QB_Sheet1.Cells(i, 4).Text = ChChNode.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    sprTDS26QB_Sheet1.Cells(i, 5).Text = ChChNode.InnerText
                                                Case "TaxDeductCreditDtls"
                                                    ' Deducted entries go to columns 6 to 9 and claimed
                                                    ' entries to 10 to 13, matched by name just as in
                                                    ' ImportScheduleTDS2.
                                                    For l As Integer = 0 To ChChNode.ChildNodes.Count - 1

                                                        Dim Quest As String = ChChNode.ChildNodes(l).Name.Replace(strVar, "")
                                                        Select Case Quest
                                                            Case "TaxDeductedOwnHands"
                                                                sprTDS26QB_Sheet1.Cells(i, 6).Text = ChChNode.ChildNodes(l).InnerText
                                                            Case "TaxDeductedIncome"
                                                                sprTDS26QB_Sheet1.Cells(i, 7).Text = ChChNode.ChildNodes(l).InnerText

                                                            Case "TaxDeductedTDS"
                                                                sprTDS26QB_Sheet1.Cells(i, 8).Text = ChChNode.ChildNodes(l).InnerText
                                                            Case "TaxDeductedSpouseOthPrsnPAN"
                                                                sprTDS26QB_Sheet1.Cells(i, 9).Text = ChChNode.ChildNodes(l).InnerText

                                                            Case "TaxClaimedOwnHands"
                                                                sprTDS26QB_Sheet1.Cells(i, 10).Text = ChChNode.ChildNodes(l).InnerText
                                                            Case "TaxClaimedIncome"
                                                                sprTDS26QB_Sheet1.Cells(i, 11).Text = ChChNode.ChildNodes(l).InnerText

                                                            Case "TaxClaimedTDS"
                                                                sprTDS26QB_Sheet1.Cells(i, 12).Text = ChChNode.ChildNodes(l).InnerText
                                                            Case "TaxClaimedSpouseOthPrsnPAN"
                                                                sprTDS26QB_Sheet1.Cells(i, 13).Text = ChChNode.ChildNodes(l).InnerText

                                                        End Select

                                                    Next
                                                Case "AmtCarriedFwd"
                                                    sprTDS26QB_Sheet1.Cells(i, 14).Text = ChChNode.InnerText

                                            End Select

                                        End If
                                    Next

                                End If

                        End Select
                    End If

                Next
            End If
        End If
        ' The load ends with the same direct Change call on sprTDS26QB as at the end of
        ' ImportScheduleTDS2.
        sprTDS26QB_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))

    End Sub
    ''' <summary>
    ''' Fills sprTCS_Sheet1 with seven columns (0 to 6) per row. The row is again the index of the
    ''' child under the root, and only children named TCSDetails write to it.
    ''' </summary>
    Private Sub ImportScheduleTCS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim chNode As XmlNode
        Dim chNodeVar As String
        If node Is Nothing Then
            Exit Sub
        Else
            If node.HasChildNodes Then
                If node.ChildNodes.Count > 3 Then
                    ' The row count is set only for more than three children. For example, 6
                    ' TCSDetails entries give 6 rows, and 2 entries keep the existing rows.
                    sprTCS_Sheet1.RowCount = node.ChildNodes.Count
                End If

                For i As Integer = 0 To node.ChildNodes.Count - 1
                    chNode = node.ChildNodes(i)
                    If chNode IsNot Nothing Then
                        chNodeVar = chNode.Name.Replace(strVar, "")

                        Select Case chNodeVar


                            ' The empty lines in this Select Case hold no other cases, so any root
                            ' child other than TCSDetails is passed over.
                            Case "TCSDetails"
                                If chNode.HasChildNodes Then
                                    Dim ChChNode As XmlNode
                                    Dim ChChNodeVar As String
                                    For Q As Integer = 0 To chNode.ChildNodes.Count - 1
                                        ChChNode = chNode.ChildNodes(Q)

                                        If ChChNode IsNot Nothing Then
                                            ChChNodeVar = ChChNode.Name.Replace(strVar, "")
                                            Select Case ChChNodeVar
                                                ' Unlike the TDS methods, the collector block is
                                                ' read one level deeper and its children are matched
                                                ' by name. TAN goes to column 0, the collector name
                                                ' to column 1 and the year to column 2, whatever
                                                ' their order in the XML.
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    If ChChNode.HasChildNodes Then
                                                        Dim ChChChNode As XmlNode
                                                        Dim ChChChNodeVar As String
                                                        ' Each child of the collector block is checked, so a
                                                        ' repeated TAN or name element overwrites the
                                                        ' earlier value and the last one in document order
                                                        ' wins.
                                                        For c As Integer = 0 To ChChNode.ChildNodes.Count - 1
                                                            ChChChNode = ChChNode.ChildNodes(c)

                                                            If ChChChNode IsNot Nothing Then
                                                                ChChChNodeVar = ChChChNode.Name.Replace(strVar, "")
                                                                Select Case ChChChNodeVar
                                                                    Case "TAN"
                                                                        sprTCS_Sheet1.Cells(i, 0).Text = ChChChNode.InnerText
                                                                    Case "EmployerOrDeductorOrCollecterName"
                                                                        sprTCS_Sheet1.Cells(i, 1).Text = ChChChNode.InnerText

                                                                    Case "TDSFinYr"
                                                                        sprTCS_Sheet1.Cells(i, 2).Text = ChChChNode.InnerText

                                                                End Select

                                                            End If
                                                        Next

                                                    End If
                                                ' The amount columns 3 to 6 take each element's full
                                                ' InnerText. Nested markup inside them would be
                                                ' joined into one string.
                                                Case "BroughtFwdTCSAmt"
                                                    sprTCS_Sheet1.Cells(i, 3).Text = ChChNode.InnerText
                                                Case "TotalTCS"
                                                    sprTCS_Sheet1.Cells(i, 4).Text = ChChNode.InnerText
                                                Case "AmtTCSClaimedThisYear"
                                                    sprTCS_Sheet1.Cells(i, 5).Text = ChChNode.InnerText
                                                Case "AmtCarriedFwd"
                                                    ' The carried-forward amount goes to column 6, the
                                                    ' last TCS column, while the TDS sheets put theirs
                                                    ' in column 14.
                                                    sprTCS_Sheet1.Cells(i, 6).Text = ChChNode.InnerText

                                            End Select

                                        End If
                                    Next

                                End If
                        End Select
                    End If

                Next
            End If
        End If
        ' The direct Change call on sprTCS for cell (0,0) runs only when the root was found.
        sprTCS_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
    End Sub

End Class
