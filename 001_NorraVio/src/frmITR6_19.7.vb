' Three routines read schedules from a loaded XML return and copy them into the form's FarPoint
' grids and text boxes. Each one finds its schedule root with an XPath that searches anywhere in
' the document, walks the root's children, and uses each child's position as the grid row. Detail
' elements fill that row's cells, and a total element goes to a text box. `strVar` is the
' namespace prefix, and the same `nsmgr` must resolve it. Every routine uses `On Error Resume
' Next`, so a missing or malformed node skips only the failing statement and the import carries
' on.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills `sprTDS16A_Sheet1` from the schedule named by `RootNodeName`. A `TDSOthThanSalaryDtls`
    ''' element fills one row with columns 0 to 14, and a `TotalTDSonOthThanSals` element sets
    ''' `txtTDS16A`. Row `i` is the index of the detail element among all the root's children, not a
    ''' count of detail rows. So if the total comes first, details start at row 1.
    ''' </summary>
    Private Sub ImportScheduleTDS2(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' Any runtime error jumps to the next statement. An absent field, or a `ChildNodes(0)`
        ' index that does not exist, leaves that cell untouched instead of stopping the import.
        On Error Resume Next
        Dim ITRNode, ChildNode As XmlNode
        Dim intInnerCount, i As Integer

        intInnerCount = 0

        ' The prefix is joined straight onto the element name. For example, prefix "p:" and root
        ' "ScheduleX" give "//p:ScheduleX", which returns the first match anywhere in the
        ' document.
        ITRNode = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        If ITRNode.HasChildNodes = True Then
            ' The grid grows only when there are more than three children. With three or fewer,
            ' the existing row count is kept. With five children the grid gets rows 0 to 4, and a
            ' row whose index belongs to the total element stays blank.
            If ITRNode.ChildNodes.Count > 3 Then
                sprTDS16A_Sheet1.RowCount = ITRNode.ChildNodes.Count
            End If
            For i = 0 To ITRNode.ChildNodes.Count - 1
                ChildNode = ITRNode.ChildNodes(i)
                If ChildNode IsNot Nothing Then
                    ' `Replace` strips every occurrence of the prefix from the qualified name, so
                    ' the `Case` labels compare against local names only.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "TDSOthThanSalaryDtls"
                            If ChildNode.HasChildNodes = True Then
                                Dim InnerChildNode As XmlNode
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    InnerChildNode = ChildNode.ChildNodes(j)
                                    If InnerChildNode IsNot Nothing Then
                                        Select Case InnerChildNode.Name.Replace(strVar, "")
                                            Case "TDSCreditName"
                                                ' The credit name is read from the element's first
                                                ' child node, its text. "S" and "O" become display
                                                ' labels, and any other value clears column 0.
                                                If InnerChildNode.ChildNodes(0).InnerText = "S" Then

                                                    sprTDS16A_Sheet1.Cells(i, 0).Text = "S - Self"

                                                ElseIf InnerChildNode.ChildNodes(0).InnerText = "O" Then

                                                    sprTDS16A_Sheet1.Cells(i, 0).Text = "O - Other PAN"

                                                Else
                                                    sprTDS16A_Sheet1.Cells(i, 0).Text = ""
                                                End If


                                            Case "PANofOtherPerson"
                                                sprTDS16A_Sheet1.Cells(i, 1).Text = InnerChildNode.InnerText
                                            Case "TANOfDeductor"
                                                sprTDS16A_Sheet1.Cells(i, 2).Text = InnerChildNode.InnerText
                                            Case "DeductedYr"
                                                sprTDS16A_Sheet1.Cells(i, 3).Text = InnerChildNode.InnerText
                                            Case "BroughtFwdTDSAmt"
                                                sprTDS16A_Sheet1.Cells(i, 4).Text = InnerChildNode.InnerText
                                            Case "TaxDeductCreditDtls"
                                                ' The nested deduction/claim block is matched by
                                                ' name, child by child, so its elements may arrive
                                                ' in any order. Columns 5 to 7 take the deducted
                                                ' amounts, and columns 8 to 11 take the claimed
                                                ' amounts and the spouse/other PAN.
                                                For DeductCredit = 0 To InnerChildNode.ChildNodes.Count - 1
                                                    Select Case InnerChildNode.ChildNodes(DeductCredit).Name.Replace(strVar, "")
                                                        Case "TaxDeductedOwnHands"
                                                            sprTDS16A_Sheet1.Cells(i, 5).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                        Case "TaxDeductedIncome"
                                                            sprTDS16A_Sheet1.Cells(i, 6).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                        Case "TaxDeductedTDS"
                                                            sprTDS16A_Sheet1.Cells(i, 7).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                        Case "TaxClaimedOwnHands"
                                                            sprTDS16A_Sheet1.Cells(i, 8).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                        Case "TaxClaimedIncome"
                                                            sprTDS16A_Sheet1.Cells(i, 9).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                        Case "TaxClaimedTDS"
                                                            sprTDS16A_Sheet1.Cells(i, 10).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                        Case "TaxClaimedSpouseOthPrsnPAN"
                                                            sprTDS16A_Sheet1.Cells(i, 11).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                    End Select
                                                Next
                                            Case "GrossAmount"
                                                sprTDS16A_Sheet1.Cells(i, 12).Text = InnerChildNode.InnerText
                                            Case "HeadOfIncome"
                                                ' This is the only cell in the row set through
                                                ' `Value` rather than `Text`. The raw string is
                                                ' stored as the cell's value.
                                                sprTDS16A_Sheet1.Cells(i, 13).Value = InnerChildNode.InnerText
                                            Case "AmtCarriedFwd"
                                                sprTDS16A_Sheet1.Cells(i, 14).Text = InnerChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' The total is copied as text as given. It is not summed from the grid
                        ' rows.
                        Case "TotalTDSonOthThanSals"
                            txtTDS16A.Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Works like `ImportScheduleTDS2` but targets `sprTDS26QB_Sheet1` and `txtSellerTDS`. It reads
    ''' `TDS3onOthThanSalDtls` rows, and column 2 holds `PANOfBuyerTenant` where the other schedule
    ''' holds a TAN. After loading, it raises the grid's change handler once.
    ''' </summary>
    Private Sub ImportScheduleTDS3(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        On Error Resume Next
        Dim ITRNode, ChildNode As XmlNode
        Dim i As Integer

        ITRNode = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        If ITRNode.HasChildNodes = True Then
            ' The same rule as the other TDS grid applies: the row count changes only when the
            ' root has more than three children.
            If ITRNode.ChildNodes.Count > 3 Then
                sprTDS26QB_Sheet1.RowCount = ITRNode.ChildNodes.Count
            End If
            For i = 0 To ITRNode.ChildNodes.Count - 1
                ChildNode = ITRNode.ChildNodes(i)
                If ChildNode IsNot Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "TDS3onOthThanSalDtls"
                            If ChildNode.HasChildNodes = True Then
                                Dim InnerChildNode As XmlNode
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    InnerChildNode = ChildNode.ChildNodes(j)
                                    If InnerChildNode IsNot Nothing Then
                                        Select Case InnerChildNode.Name.Replace(strVar, "")
                                            Case "TDSCreditName"
                                                ' As in the other schedule, only "S" and "O" map to
                                                ' labels, and anything else blanks the credit-name
                                                ' cell.
                                                If InnerChildNode.ChildNodes(0).InnerText = "S" Then

                                                    sprTDS26QB_Sheet1.Cells(i, 0).Text = "S - Self"

                                                ElseIf InnerChildNode.ChildNodes(0).InnerText = "O" Then

                                                    sprTDS26QB_Sheet1.Cells(i, 0).Text = "O - Other PAN"

                                                Else
                                                    sprTDS26QB_Sheet1.Cells(i, 0).Text = ""
                                                End If

                                            Case "PANofOtherPerson"
                                                sprTDS26QB_Sheet1.Cells(i, 1).Text = InnerChildNode.InnerText
                                            ' The buyer/tenant PAN takes column 2, the slot that
                                            ' the 16A grid uses for the deductor's TAN.
                                            Case "PANOfBuyerTenant"
                                                sprTDS26QB_Sheet1.Cells(i, 2).Text = InnerChildNode.InnerText
                                            Case "DeductedYr"
                                                sprTDS26QB_Sheet1.Cells(i, 3).Text = InnerChildNode.InnerText
                                            Case "BroughtFwdTDSAmt"
                                                sprTDS26QB_Sheet1.Cells(i, 4).Text = InnerChildNode.InnerText
                                            Case "TaxDeductCreditDtls"
                                                ' Claimed and deducted amounts go into columns 5 to
                                                ' 11 by element name, in the same layout as
                                                ' `sprTDS16A_Sheet1`.
                                                For DeductCredit = 0 To InnerChildNode.ChildNodes.Count - 1
                                                    Select Case InnerChildNode.ChildNodes(DeductCredit).Name.Replace(strVar, "")
                                                        Case "TaxDeductedOwnHands"
                                                            sprTDS26QB_Sheet1.Cells(i, 5).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                        Case "TaxDeductedIncome"
                                                            sprTDS26QB_Sheet1.Cells(i, 6).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                        Case "TaxDeductedTDS"
                                                            sprTDS26QB_Sheet1.Cells(i, 7).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                        Case "TaxClaimedOwnHands"
                                                            sprTDS26QB_Sheet1.Cells(i, 8).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                        Case "TaxClaimedIncome"
                                                            sprTDS26QB_Sheet1.Cells(i, 9).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                        Case "TaxClaimedTDS"
                                                            sprTDS26QB_Sheet1.Cells(i, 10).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                        Case "TaxClaimedSpouseOthPrsnPAN"
                                                            sprTDS26QB_Sheet1.Cells(i, 11).Text = InnerChildNode.ChildNodes(DeductCredit).InnerText
                                                    End Select
                                                Next
                                            Case "GrossAmount"
                                                sprTDS26QB_Sheet1.Cells(i, 12).Text = InnerChildNode.InnerText
                                            Case "HeadOfIncome"
                                                sprTDS26QB_Sheet1.Cells(i, 13).Value = InnerChildNode.InnerText
                                            Case "AmtCarriedFwd"
                                                sprTDS26QB_Sheet1.Cells(i, 14).Text = InnerChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' The schedule total is taken from the XML text into `txtSellerTDS`,
                        ' separately from the rows.
                        Case "TotalTDS3OnOthThanSal"
                            txtSellerTDS.Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If

        ' The change handler is invoked by hand with a new `SpreadView` over `sprTDS26QB` at row
        ' 0, column 0. Whatever it does then runs once after all imported cells are in place,
        ' instead of only when a user edits a cell. It must stay after the loop to see the loaded
        ' data.
        Call sprTDS26QB_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
    End Sub

    ''' <summary>
    ''' Fills `sprTCS_Sheet1` from `TCSDetails` elements, one row per child index of the schedule
    ''' root. Unlike the TDS routines, it returns at once when the root is not found, and it stores
    ''' amounts as numbers.
    ''' </summary>
    Private Sub ImportScheduleTCS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim ChildNode, ITRNode, childNode1 As XmlNode

        ITRNode = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        If ITRNode Is Nothing Then Exit Sub
        If ITRNode.HasChildNodes = True Then
            ' The row count is resized only for more than three children, matching the TDS
            ' imports.
            If ITRNode.ChildNodes.Count > 3 Then
                sprTCS_Sheet1.RowCount = ITRNode.ChildNodes.Count
            End If
            For i = 0 To ITRNode.ChildNodes.Count - 1
                ChildNode = ITRNode.ChildNodes(i)
                If ChildNode IsNot Nothing Then

                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "TCSDetails"
                            If ChildNode.HasChildNodes = True Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    childNode1 = ChildNode.ChildNodes(j)
                                    If childNode1 IsNot Nothing Then

                                        Select Case childNode1.Name.Replace(strVar, "")
                                            ' The collector details are read by position, not by
                                            ' name. The first child goes to column 0 and the
                                            ' second to column 1. If the element has only one
                                            ' child, the second assignment fails and is skipped
                                            ' under `On Error Resume Next`.
                                            Case "EmployerOrDeductorOrCollectDetl"
                                                sprTCS_Sheet1.Cells(i, 0).Text = childNode1.ChildNodes(0).InnerText
                                                sprTCS_Sheet1.Cells(i, 1).Text = childNode1.ChildNodes(1).InnerText
                                            ' The deducted year is kept as text, while the amount
                                            ' columns below are numeric.
                                            Case "DeductedYr"
                                                sprTCS_Sheet1.Cells(i, 2).Text = childNode1.InnerText
                                            Case "BroughtFwdTCSAmt"
                                                ' `Val` parses the leading numeric part of the text.
                                                ' "1500" gives 1500, "12.5abc" gives 12.5, and an
                                                ' empty or non-numeric string gives 0. So a missing
                                                ' amount shows as 0 rather than as a blank.
                                                sprTCS_Sheet1.Cells(i, 3).Value = Val(childNode1.InnerText)
                                            Case "TotalTCS"
                                                sprTCS_Sheet1.Cells(i, 4).Value = Val(childNode1.InnerText)
                                            Case "AmtTCSClaimedThisYear"
                                                ' Columns 3 to 6 hold the brought-forward amount,
                                                ' the total, the amount claimed this year and the
                                                ' amount carried forward, each converted with `Val`.
                                                sprTCS_Sheet1.Cells(i, 5).Value = Val(childNode1.InnerText)
                                            Case "AmtCarriedFwd"
                                                sprTCS_Sheet1.Cells(i, 6).Value = Val(childNode1.InnerText)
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
