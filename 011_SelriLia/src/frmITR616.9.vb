' Copies values from schedule elements of an XmlDocument into the form's text boxes and
' spreadsheet grids. Each routine finds one schedule node with an XPath built from the strVar
' prefix and an element name, resolved through nsmgr. It then walks that node's children, strips
' strVar from each child's name, and routes the child's text to a fixed control or grid cell.
' Amounts pass through Val, so non-numeric text becomes 0, while identifiers and labels are copied
' as text. Every routine runs under On Error Resume Next, so a statement that fails is skipped and
' the import carries on.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.VisualBasic.ControlChars

Imports System.Xml
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the text boxes and the sprExempt grid from the ScheduleEI element, then fills the
    ''' sprPTI grid from the SchedulePTI element. The two lookups are independent, so either
    ''' schedule can be absent. Only the SchedulePTI part ends with a call to sprPTI_Change.
    ''' </summary>
    Private Sub ImportScheduleEI_PTI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' A runtime error makes execution resume at the next statement. For example, asking an
        ' element with one child for ChildNodes(1) yields Nothing, and reading InnerText from
        ' Nothing raises an error. The result is that the matching cell stays unset while the rest
        ' of the import runs.
        On Error Resume Next
        Dim i As Integer = 0
        Dim childnode1 As XmlNode

        Dim childNode As XmlNode
        ' The "//" XPath searches the whole document and returns only the first match. With strVar
        ' "ns:", the query becomes "//ns:ScheduleEI", and nsmgr must map that prefix or no node is
        ' found.
        childNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEI", nsmgr)
        ' A missing ScheduleEI only skips this block. Execution still falls through to the
        ' SchedulePTI lookup below.
        If childNode Is Nothing Then
        Else
            If childNode.HasChildNodes Then
                For Each childnode1 In childNode.ChildNodes
                    If childnode1 IsNot Nothing Then
                        ' Replace removes every occurrence of strVar from the element name, not
                        ' just a leading prefix. For example, "ns:InterestInc" becomes
                        ' "InterestInc", which the case labels can then match.
                        Select Case childnode1.Name.Replace(strVar, "")
                            Case "InterestInc"
                                ' Val reads the leading number and stops at the first character it
                                ' cannot parse. For example, "1250.50" gives 1250.5, while "" or
                                ' "abc" gives 0. The Double is then converted back to text
                                ' implicitly, which Option Strict Off permits.
                                txtInterestExmptIncome.Text = Val(childnode1.InnerText)
                            Case "DividendInc"
                                txtDividendExmptIncome.Text = Val(childnode1.InnerText)
                            Case "LTCGWhereSTTPaid"
                                txtLTCGExmptIncome.Text = Val(childnode1.InnerText)
                            Case "GrossAgriRecpt"
                                txtGrossAgri.Text = Val(childnode1.InnerText)
                            Case "ExpIncAgri"
                                txtExpenditureIncome.Text = Val(childnode1.InnerText)
                            Case "UnabAgriLossPrev8"
                                txtUnabsorbedAgriIncome.Text = Val(childnode1.InnerText)
                            Case "NetAgriIncOrOthrIncRule7"
                                ' Unlike the other fields, this value is copied without Val. Any
                                ' non-numeric text therefore reaches the text box unchanged.
                                txtNetAgriIncome.Text = childnode1.InnerText
                            Case "OthersInc"
                                If childnode1.HasChildNodes Then
                                    If childnode1.ChildNodes.Count > 1 Then
                                        ' The grid is resized only when there are at least two
                                        ' entries. For example, four children give RowCount 4,
                                        ' while a single child is written into the row count the
                                        ' grid already has.
                                        sprExempt_Sheet1.RowCount = childnode1.ChildNodes.Count
                                    End If
                                    For i = 0 To childnode1.ChildNodes.Count - 1
                                        If Not childnode1.ChildNodes(i) Is Nothing Then
                                            ' Each entry is expected to hold its value pair as its
                                            ' first two children, placed in columns 0 and 1 of row
                                            ' i.
                                            sprExempt_Sheet1.Cells(i, 0).Text = childnode1.ChildNodes(i).ChildNodes(0).InnerText
                                            sprExempt_Sheet1.Cells(i, 1).Text = childnode1.ChildNodes(i).ChildNodes(1).InnerText
                                        End If
                                    Next
                                End If
                            Case "Others"
                                txtOtherExemptIncome.Text = Val(childnode1.InnerText)
                            Case "TotalExemptInc"
                                txtISchEITotal.Text = Val(childnode1.InnerText)
                        End Select
                    End If
                Next
            End If
        End If
        ' SchedulePTI is looked up whether or not ScheduleEI existed. Exiting here also skips the
        ' sprPTI_Change call at the end.
        childNode = XmlDoc.SelectSingleNode("//" & strVar & "SchedulePTI", nsmgr)
        If childNode Is Nothing Then Exit Sub
        ' j is the next sprPTI row to write. It is shared across all SchedulePTIDtls entries, so
        ' the rows from successive entries stack one after another instead of each entry starting
        ' at row 0.
        Dim j As Int16 = 0
        ' These hold the most recent BusinessName and BusinessPAN seen and are never reset between
        ' entries. An income element must therefore come after its own entry's name and PAN
        ' elements. Otherwise the previous entry's name and PAN are written into its row.
        Dim businessname As String
        Dim pan As String
        If childNode.HasChildNodes Then
            For Each childnode1 In childNode.ChildNodes
                If childnode1 IsNot Nothing Then
                    Select Case childnode1.Name.Replace(strVar, "")
                        Case "SchedulePTIDtls"
                            If childnode1.HasChildNodes Then
                                ' This adds one row when j has reached the current row count, so
                                ' the first row of a new entry exists before any income element is
                                ' processed.
                                If j >= sprPTI_Sheet1.RowCount Then sprPTI_Sheet1.RowCount += 1
                                Dim ichildNode As XmlNode
                                For Each ichildNode In childnode1.ChildNodes
                                    If Not ichildNode Is Nothing Then
                                        Select Case ichildNode.Name.Replace(strVar, "")
                                            Case "BusinessName"
                                                businessname = ichildNode.InnerText
                                            Case "BusinessPAN"
                                                pan = ichildNode.InnerText
                                            Case "IncFromHP"
                                                ' This keeps at least one spare row beyond j. For
                                                ' example, with RowCount 3 and j 2, the test 2 >= 2
                                                ' raises RowCount to 4. The row is added even when
                                                ' the amount below turns out to be zero and nothing
                                                ' is written.
                                                If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                ' A row is filled, and j advances, only when the
                                                ' first child's amount is non-zero. A zero amount
                                                ' leaves j in place, so the next income item reuses
                                                ' that row.
                                                If Val(ichildNode.ChildNodes(0).InnerText) <> 0 Then
                                                    ' Row layout: column 0 holds the name, column 1 the
                                                    ' PAN, and column 2 a fixed label for the income
                                                    ' kind. Columns 4 and 5 take the element's first two
                                                    ' children. Column 3 is filled only for the section
                                                    ' B and C details.
                                                    sprPTI_Sheet1.Cells(j, 0).Text = businessname
                                                    sprPTI_Sheet1.Cells(j, 1).Text = pan
                                                    sprPTI_Sheet1.Cells(j, 2).Text = "House Property"
                                                    sprPTI_Sheet1.Cells(j, 4).Text = ichildNode.ChildNodes(0).InnerText
                                                    sprPTI_Sheet1.Cells(j, 5).Text = ichildNode.ChildNodes(1).InnerText
                                                    j = j + 1
                                                End If
                                            Case "CapitalGainsPTI"
                                                ' The loop walks the children of CapitalGainsPTI.
                                                ' Each ShortTermCG or LongTermCG child with a
                                                ' non-zero first amount becomes its own row with its
                                                ' own label.
                                                If childnode1.HasChildNodes Then
                                                    For Each ichldNode As XmlNode In ichildNode.ChildNodes
                                                        If Not ichildNode Is Nothing Then
                                                            Select Case ichldNode.Name.Replace(strVar, "")
                                                                Case "ShortTermCG"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(ichldNode.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(j, 0).Text = businessname
                                                                        sprPTI_Sheet1.Cells(j, 1).Text = pan
                                                                        sprPTI_Sheet1.Cells(j, 2).Text = "Short Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(j, 4).Text = ichldNode.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(j, 5).Text = ichldNode.ChildNodes(1).InnerText
                                                                        j = j + 1
                                                                    End If
                                                                Case "LongTermCG"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(ichldNode.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(j, 0).Text = businessname
                                                                        sprPTI_Sheet1.Cells(j, 1).Text = pan
                                                                        sprPTI_Sheet1.Cells(j, 2).Text = "Long Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(j, 4).Text = ichldNode.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(j, 5).Text = ichldNode.ChildNodes(1).InnerText
                                                                        j = j + 1
                                                                    End If
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "IncClmdPTI"
                                                If childnode1.HasChildNodes Then
                                                    ' Each recognised claim child of IncClmdPTI yields a
                                                    ' separate row. The row count is grown before each
                                                    ' one, using the same spare-row test as the other
                                                    ' income kinds.
                                                    For Each ichldNode As XmlNode In ichildNode.ChildNodes
                                                        If Not ichildNode Is Nothing Then
                                                            Select Case ichldNode.Name.Replace(strVar, "")
                                                                Case "Sec23FBB"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(ichldNode.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(j, 0).Text = businessname
                                                                        sprPTI_Sheet1.Cells(j, 1).Text = pan
                                                                        sprPTI_Sheet1.Cells(j, 2).Text = "Sec23FBB"
                                                                        sprPTI_Sheet1.Cells(j, 4).Text = ichldNode.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(j, 5).Text = ichldNode.ChildNodes(1).InnerText
                                                                        j = j + 1
                                                                    End If
                                                                Case "SecBIncExmptDtl"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If ichldNode.HasChildNodes Then
                                                                        ' For this detail, the first child goes to column 3.
                                                                        ' The second child is a nested node whose first two
                                                                        ' children supply columns 4 and 5, and whose first
                                                                        ' child also decides whether the row is written at
                                                                        ' all.
                                                                        Dim SchedulePTIDtls As XmlNode = ichldNode.ChildNodes(1)
                                                                        If Val(SchedulePTIDtls.ChildNodes(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(j, 4).Text = SchedulePTIDtls.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(j, 5).Text = SchedulePTIDtls.ChildNodes(1).InnerText
                                                                            sprPTI_Sheet1.Cells(j, 0).Text = businessname
                                                                            sprPTI_Sheet1.Cells(j, 1).Text = pan
                                                                            sprPTI_Sheet1.Cells(j, 2).Text = "SectionBIncomeExmptDetails"
                                                                            sprPTI_Sheet1.Cells(j, 3).Text = ichldNode.ChildNodes(0).InnerText
                                                                            j = j + 1
                                                                        End If
                                                                    End If
                                                                Case "SecCIncExmptDtl"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If ichldNode.HasChildNodes Then
                                                                        ' Same layout as the SecBIncExmptDtl case. Only the
                                                                        ' label written to column 2 differs.
                                                                        Dim SchedulePTIDtls As XmlNode = ichldNode.ChildNodes(1)
                                                                        If Val(SchedulePTIDtls.ChildNodes(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(j, 4).Text = SchedulePTIDtls.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(j, 5).Text = SchedulePTIDtls.ChildNodes(1).InnerText
                                                                            sprPTI_Sheet1.Cells(j, 0).Text = businessname
                                                                            sprPTI_Sheet1.Cells(j, 1).Text = pan
                                                                            sprPTI_Sheet1.Cells(j, 2).Text = "SectionCIncomeExmptDetails"
                                                                            sprPTI_Sheet1.Cells(j, 3).Text = ichldNode.ChildNodes(0).InnerText
                                                                            j = j + 1
                                                                        End If

                                                                    End If
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "IncOthSrc"
                                                ' Handled like IncFromHP: a direct pair of children,
                                                ' a row only for a non-zero first amount, and the
                                                ' "Other Sources" label.
                                                If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                If Val(ichildNode.ChildNodes(0).InnerText) <> 0 Then
                                                    sprPTI_Sheet1.Cells(j, 0).Text = businessname
                                                    sprPTI_Sheet1.Cells(j, 1).Text = pan
                                                    sprPTI_Sheet1.Cells(j, 2).Text = "Other Sources"
                                                    sprPTI_Sheet1.Cells(j, 4).Text = ichildNode.ChildNodes(0).InnerText
                                                    sprPTI_Sheet1.Cells(j, 5).Text = ichildNode.ChildNodes(1).InnerText
                                                    j = j + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' The form's own sprPTI_Change handler is invoked directly, with Nothing for both sender
        ' and event arguments. This happens once, after all PTI rows are in place, and only when
        ' SchedulePTI was found.
        sprPTI_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Fills sprTDS16A from the element named by RootNodeName. Each TDSonOthThanSal child writes
    ''' into the row whose index equals its position under that element.
    ''' </summary>
    Private Sub ImportScheduleTDS2(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim childNode1 As XmlNode
        Dim childNode As XmlNode
        Dim i As Integer = 0
        childNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If childNode Is Nothing Then Exit Sub
        If childNode.HasChildNodes Then
            ' The row count is replaced by the child count only when there are more than three
            ' children. For example, five children give five rows, while three or fewer keep
            ' whatever row count the grid already has.
            If childNode.ChildNodes.Count > 3 Then sprTDS16A_Sheet1.RowCount = childNode.ChildNodes.Count
            ' i counts every child, not just matching ones. A child with another name still
            ' consumes its index, which leaves that row unwritten.
            For i = 0 To childNode.ChildNodes.Count - 1
                childNode1 = childNode.ChildNodes(i)
                If childNode1 IsNot Nothing Then
                    Select Case childNode1.Name.Replace(strVar, "")
                        Case "TDSonOthThanSal"
                            If childNode1.HasChildNodes Then
                                Dim ichildNode As XmlNode
                                For Each ichildNode In childNode1.ChildNodes
                                    If ichildNode IsNot Nothing Then
                                        Select Case ichildNode.Name.Replace(strVar, "")

                                            Case "EmployerOrDeductorOrCollectDetl"
                                                ' The deductor detail element supplies its first two
                                                ' children, in that order, to columns 0 and 1.
                                                sprTDS16A_Sheet1.Cells(i, 0).Text = ichildNode.ChildNodes(0).InnerText
                                                sprTDS16A_Sheet1.Cells(i, 1).Text = ichildNode.ChildNodes(1).InnerText
                                            Case "UniqueTDSCerNo"
                                                sprTDS16A_Sheet1.Cells(i, 2).Text = ichildNode.InnerText
                                            Case "DeductedYr"
                                                sprTDS16A_Sheet1.Cells(i, 3).Text = ichildNode.InnerText
                                            Case "BroughtFwdTDSAmt"
                                                ' Amounts are stored through Value as numbers
                                                ' produced by Val, while certificate numbers and
                                                ' years are stored as text.
                                                sprTDS16A_Sheet1.Cells(i, 4).Value = Val(ichildNode.InnerText)
                                            Case "TotTDSOnAmtPaidCY"
                                                sprTDS16A_Sheet1.Cells(i, 5).Value = Val(ichildNode.InnerText)
                                            Case "ClaimOutOfTotTDSOnAmtPaid"
                                                sprTDS16A_Sheet1.Cells(i, 6).Value = Val(ichildNode.InnerText)
                                            Case "AmtCarriedFwd"
                                                sprTDS16A_Sheet1.Cells(i, 7).Value = Val(ichildNode.InnerText)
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
    ''' Fills sprTDS26QB the same way ImportScheduleTDS2 fills its grid, matching TDS3onOthThanSal
    ''' entries and the EmployerOrDeductorOrCollectDetlTds3 detail. Rows are again indexed by child
    ''' position.
    ''' </summary>
    Private Sub ImportScheduleTDS3(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim childNode As XmlNode
        childNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If childNode Is Nothing Then Exit Sub
        If childNode.HasChildNodes Then
            ' This uses the same more-than-three rule. For example, four children set RowCount to
            ' 4, while two children leave the existing row count in place.
            If childNode.ChildNodes.Count > 3 Then sprTDS26QB_Sheet1.RowCount = childNode.ChildNodes.Count
            Dim childNode1 As XmlNode
            For i As Integer = 0 To childNode.ChildNodes.Count - 1
                childNode1 = childNode.ChildNodes(i)
                If childNode1 IsNot Nothing Then
                    Select Case childNode1.Name.Replace(strVar, "")
                        Case "TDS3onOthThanSal"
                            If childNode1.HasChildNodes Then
                                Dim ichildNode As XmlNode
                                For Each ichildNode In childNode1.ChildNodes
                                    If ichildNode IsNot Nothing Then
                                        Select Case ichildNode.Name.Replace(strVar, "")
                                            Case "EmployerOrDeductorOrCollectDetlTds3"
                                                ' Columns 0 and 1 come from the first two children
                                                ' of the deductor detail. The IIf chooses 0 for a
                                                ' child that is Nothing.
                                                sprTDS26QB_Sheet1.Cells(i, 0).Text = IIf(ichildNode.ChildNodes(0) Is Nothing, 0, ichildNode.ChildNodes(0).InnerText)
                                                sprTDS26QB_Sheet1.Cells(i, 1).Text = IIf(ichildNode.ChildNodes(1) Is Nothing, 0, ichildNode.ChildNodes(1).InnerText)
                                            Case "UniqueTDSCerNo"
                                                sprTDS26QB_Sheet1.Cells(i, 2).Text = ichildNode.InnerText
                                            Case "DeductedYr"
                                                sprTDS26QB_Sheet1.Cells(i, 3).Text = ichildNode.InnerText
                                            Case "BroughtFwdTDSAmt"
                                                sprTDS26QB_Sheet1.Cells(i, 4).Value = Val(ichildNode.InnerText)
                                            Case "TotTDSOnAmtPaidCY"
                                                sprTDS26QB_Sheet1.Cells(i, 5).Value = Val(ichildNode.InnerText)
                                            Case "ClaimOutOfTotTDSOnAmtPaid"
                                                sprTDS26QB_Sheet1.Cells(i, 6).Value = Val(ichildNode.InnerText)
                                            Case "AmtCarriedFwd"
                                                sprTDS26QB_Sheet1.Cells(i, 7).Value = Val(ichildNode.InnerText)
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
    ''' Fills sprTCS from TCSDetails entries, with each row indexed by the entry's position under
    ''' the RootNodeName element. There is no certificate-number column, so the year and the amounts
    ''' sit one column further left than in the TDS grids.
    ''' </summary>
    Private Sub ImportScheduleTCS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim childNode As XmlNode
        childNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If childNode Is Nothing Then Exit Sub
        If childNode.HasChildNodes Then
            ' This applies the same resize rule as the TDS imports: the row count follows the
            ' child count only above three.
            If childNode.ChildNodes.Count > 3 Then sprTCS_Sheet1.RowCount = childNode.ChildNodes.Count
            Dim childNode1 As XmlNode
            For i As Integer = 0 To childNode.ChildNodes.Count - 1
                childNode1 = childNode.ChildNodes(i)
                If childNode1 IsNot Nothing Then
                    Select Case childNode1.Name.Replace(strVar, "")
                        Case "TCSDetails"
                            If childNode1.HasChildNodes Then
                                Dim ichildNode As XmlNode
                                For Each ichildNode In childNode1.ChildNodes
                                    If ichildNode IsNot Nothing Then
                                        Select Case ichildNode.Name.Replace(strVar, "")
                                            Case "EmployerOrDeductorOrCollectDetl"
                                                sprTCS_Sheet1.Cells(i, 0).Text = ichildNode.ChildNodes(0).InnerText
                                                sprTCS_Sheet1.Cells(i, 1).Text = ichildNode.ChildNodes(1).InnerText
                                            Case "DeductedYr"
                                                ' The year goes to column 2. The brought-forward,
                                                ' total, claimed and carried-forward amounts fill
                                                ' columns 3 to 6 in that order.
                                                sprTCS_Sheet1.Cells(i, 2).Text = ichildNode.InnerText
                                            Case "BroughtFwdTCSAmt"
                                                ' Each amount is parsed with Val, so empty or
                                                ' non-numeric text is stored as 0.
                                                sprTCS_Sheet1.Cells(i, 3).Value = Val(ichildNode.InnerText)
                                            Case "TotalTCS"
                                                sprTCS_Sheet1.Cells(i, 4).Value = Val(ichildNode.InnerText)
                                            Case "AmtTCSClaimedThisYear"
                                                sprTCS_Sheet1.Cells(i, 5).Value = Val(ichildNode.InnerText)
                                            Case "AmtCarriedFwd"
                                                sprTCS_Sheet1.Cells(i, 6).Value = Val(ichildNode.InnerText)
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
