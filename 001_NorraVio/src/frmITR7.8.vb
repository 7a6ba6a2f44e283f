' Copies values from a parsed income-tax return XML document into this form's grids and text
' boxes. ImportScheduleER handles two sections in turn. For the ScheduleER section, each line item
' goes to a fixed row of sprSchER_Sheet1, and the repeating "OthersInc" entries go to
' sprERDetail_Sheet1. For the ScheduleEC section, the values go to text boxes, and its own
' "OthersInc" entries go to sprSchEC_Sheet1. Values are copied as raw text with no parsing or
' checking. Controls whose element is absent keep their current contents.
Imports System.Xml
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Interactions
Imports Microsoft.Office.Interop

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fills the ER and EC parts of the form from XmlDoc. The text in strVar is put directly in
    ''' front of "ScheduleER" and "ScheduleEC" in the XPath queries. It is also removed from every
    ''' child element name before matching, so strVar must match the qualified names as they appear
    ''' in the document and be resolvable through nsmgr. ER is always processed first. EC is then
    ''' looked up separately, so a document with only one of the two sections still fills that
    ''' section's controls.
    ''' </summary>
    Private Sub ImportScheduleER(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim xNod As System.Xml.XmlNode
        ' The XPath "//" form searches the whole document and returns only the first matching
        ' element. A second ScheduleER, if one exists, is ignored. If none is found, xNod is
        ' Nothing and the method goes straight to the EC part below.
        xNod = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleER", nsmgr)

        Dim SubChildNode As System.Xml.XmlNode
        Dim SubChildNodeDepreciationOnBlock As System.Xml.XmlNode
        Dim SubChildNodeVI As System.Xml.XmlNode
        Dim SubInnerNode As System.Xml.XmlNode
        ' Next free row of sprERDetail_Sheet1, starting at 0 on every call. It is shared by all
        ' "OthersInc" entries under OutOfIncDuringPrevYear, so they fill the grid top to bottom in
        ' document order.
        Dim row As Short = 0

        If Not xNod Is Nothing Then
            If xNod.HasChildNodes = True Then
                ' Only direct children of ScheduleER are examined. Each is expected to be a period
                ' group (OutOfIncDuringPrevYear or AmtUtilDeemedToAppEarYear). Any other child
                ' name falls through the Select Case without effect.
                For i = 0 To xNod.ChildNodes.Count - 1
                    SubChildNode = xNod.ChildNodes(i)
                    If Not SubChildNode Is Nothing Then
                        ' Replace removes every occurrence of strVar from the name, not just a
                        ' leading one. For example, with strVar "x:", the element "x:Rent" is
                        ' matched as "Rent".
                        Select Case SubChildNode.Name.Replace(strVar, "")

                            ' The first group fills column 1 of sprSchER_Sheet1, with one fixed
                            ' row per expense head. Rows 0 to 18 come first, and rows 19 to 25
                            ' follow after the "OthersInc" case. The same row numbers are reused
                            ' for column 2 in the second group, so both columns line up by head.
                            Case "OutOfIncDuringPrevYear"
                                If SubChildNode.HasChildNodes = True Then
                                    For j As Integer = 0 To SubChildNode.ChildNodes.Count - 1
                                        SubInnerNode = SubChildNode.ChildNodes(j)
                                        If Not SubInnerNode Is Nothing Then
                                            Select Case SubInnerNode.Name.Replace(strVar, "")
                                                Case "Rent"
                                                    ' InnerText is written as-is, so a number such as
                                                    ' "1500" stays text in the cell. A head missing from
                                                    ' the XML leaves its cell unchanged rather than
                                                    ' blank.
                                                    sprSchER_Sheet1.Cells(0, 1).Text = SubInnerNode.InnerText
                                                Case "Repair"
                                                    sprSchER_Sheet1.Cells(1, 1).Text = SubInnerNode.InnerText
                                                Case "Compensation"
                                                    sprSchER_Sheet1.Cells(2, 1).Text = SubInnerNode.InnerText
                                                Case "Insurance"
                                                    sprSchER_Sheet1.Cells(3, 1).Text = SubInnerNode.InnerText
                                                Case "WorkStafWelfareExp"
                                                    sprSchER_Sheet1.Cells(4, 1).Text = SubInnerNode.InnerText
                                                Case "EntertainHospit"
                                                    sprSchER_Sheet1.Cells(5, 1).Text = SubInnerNode.InnerText
                                                Case "Advertisement"
                                                    sprSchER_Sheet1.Cells(6, 1).Text = SubInnerNode.InnerText
                                                Case "Commission"
                                                    sprSchER_Sheet1.Cells(7, 1).Text = SubInnerNode.InnerText
                                                Case "Royalty"
                                                    sprSchER_Sheet1.Cells(8, 1).Text = SubInnerNode.InnerText
                                                Case "PrfnlCsulncyFee"
                                                    sprSchER_Sheet1.Cells(9, 1).Text = SubInnerNode.InnerText
                                                Case "CovncTrvlExp"
                                                    sprSchER_Sheet1.Cells(10, 1).Text = SubInnerNode.InnerText
                                                Case "ForegTrvExp"
                                                    sprSchER_Sheet1.Cells(11, 1).Text = SubInnerNode.InnerText
                                                Case "Shlrship"
                                                    sprSchER_Sheet1.Cells(12, 1).Text = SubInnerNode.InnerText
                                                Case "Gift"
                                                    sprSchER_Sheet1.Cells(13, 1).Text = SubInnerNode.InnerText
                                                Case "Donation"
                                                    sprSchER_Sheet1.Cells(14, 1).Text = SubInnerNode.InnerText
                                                Case "Corpus"
                                                    sprSchER_Sheet1.Cells(15, 1).Text = SubInnerNode.InnerText
                                                Case "OthThanCorpus"
                                                    sprSchER_Sheet1.Cells(16, 1).Text = SubInnerNode.InnerText
                                                Case "RatesTaxPaidPayGovt"
                                                    sprSchER_Sheet1.Cells(17, 1).Text = SubInnerNode.InnerText
                                                Case "AuditFee"
                                                    sprSchER_Sheet1.Cells(18, 1).Text = SubInnerNode.InnerText
                                                ' "OthersInc" is a list: each child is one entry,
                                                ' and each entry's children are its fields. Entries
                                                ' are written to the separate sprERDetail_Sheet1,
                                                ' one row per entry, instead of to a fixed row of
                                                ' the summary grid.
                                                Case "OthersInc"
                                                    For k = 0 To SubInnerNode.ChildNodes.Count - 1
                                                        SubChildNodeVI = SubInnerNode.ChildNodes(k)
                                                        If SubChildNodeVI.HasChildNodes = True Then
                                                            For l = 0 To SubChildNodeVI.ChildNodes.Count - 1
                                                                ' The check runs before every field is written. The
                                                                ' row counter grows by at most one per field, so
                                                                ' adding one row at a time always keeps the target
                                                                ' row inside the grid. In practice the row is added
                                                                ' at the first field of each new entry.
                                                                If row > sprERDetail_Sheet1.RowCount - 1 Then sprERDetail_Sheet1.RowCount += 1
                                                                ' The field count decides which field closes a row.
                                                                ' A two-field entry has nature and amount. Any other
                                                                ' count is treated as also carrying a third amount
                                                                ' column (OthAmountEY).
                                                                If SubChildNodeVI.ChildNodes.Count = 2 Then
                                                                    Select Case SubChildNodeVI.ChildNodes(l).Name.Replace(strVar, "")
                                                                        Case "OthNatOfInc"
                                                                            sprERDetail_Sheet1.Cells(row, 0).Text = SubChildNodeVI.ChildNodes(l).InnerText
                                                                        Case "OthAmount"
                                                                            sprERDetail_Sheet1.Cells(row, 1).Text = SubChildNodeVI.ChildNodes(l).InnerText
                                                                            ' Example: entry 1 has OthNatOfInc "Misc" and
                                                                            ' OthAmount "200". These are written to row 0,
                                                                            ' columns 0 and 1. The counter then moves to row 1
                                                                            ' for the next entry.
                                                                            row = row + 1
                                                                    End Select
                                                                Else
                                                                    ' Here the row advances only when OthAmountEY is
                                                                    ' read. OthNatOfInc and OthAmount stay on the
                                                                    ' current row until that field arrives.
                                                                    Select Case SubChildNodeVI.ChildNodes(l).Name.Replace(strVar, "")
                                                                        Case "OthNatOfInc"
                                                                            sprERDetail_Sheet1.Cells(row, 0).Text = SubChildNodeVI.ChildNodes(l).InnerText
                                                                        Case "OthAmount"
                                                                            sprERDetail_Sheet1.Cells(row, 1).Text = SubChildNodeVI.ChildNodes(l).InnerText
                                                                        Case "OthAmountEY"
                                                                            sprERDetail_Sheet1.Cells(row, 2).Text = SubChildNodeVI.ChildNodes(l).InnerText
                                                                            ' Example: entry 1 with nature "Misc", amount "200"
                                                                            ' and OthAmountEY "50" fills row 0, columns 0, 1 and
                                                                            ' 2. The next entry then starts at row 1. Any field
                                                                            ' names other than these three are ignored and do
                                                                            ' not move the row.
                                                                            row = row + 1
                                                                    End Select
                                                                End If
                                                            Next l
                                                        End If
                                                    Next k
                                                ' The totals and remaining heads occupy rows 19 to
                                                ' 25. The listed "OthersInc" entries are not
                                                ' themselves rows of this grid, so these rows
                                                ' continue straight on from row 18.
                                                Case "TotothRevExp"
                                                    sprSchER_Sheet1.Cells(19, 1).Text = SubInnerNode.InnerText
                                                Case "ExpTotal"
                                                    sprSchER_Sheet1.Cells(20, 1).Text = SubInnerNode.InnerText
                                                Case "BadDebts"
                                                    sprSchER_Sheet1.Cells(21, 1).Text = SubInnerNode.InnerText
                                                Case "Provision"
                                                    sprSchER_Sheet1.Cells(22, 1).Text = SubInnerNode.InnerText
                                                Case "Interest"
                                                    sprSchER_Sheet1.Cells(23, 1).Text = SubInnerNode.InnerText
                                                Case "DepAmoztion"
                                                    sprSchER_Sheet1.Cells(24, 1).Text = SubInnerNode.InnerText
                                                Case "TotRevExp"
                                                    sprSchER_Sheet1.Cells(25, 1).Text = SubInnerNode.InnerText
                                            End Select
                                        End If
                                    Next j
                                End If
                            ' The second group fills column 2 of sprSchER_Sheet1 using the same
                            ' row numbers as column 1. This group has no case for Donation,
                            ' Corpus, OthThanCorpus or "OthersInc", so rows 14 to 16 of column 2
                            ' and sprERDetail_Sheet1 are not written from it.
                            Case "AmtUtilDeemedToAppEarYear"
                                If SubChildNode.HasChildNodes = True Then
                                    For j As Integer = 0 To SubChildNode.ChildNodes.Count - 1
                                        SubInnerNode = SubChildNode.ChildNodes(j)
                                        If Not SubInnerNode Is Nothing Then
                                            Select Case SubInnerNode.Name.Replace(strVar, "")
                                                Case "Rent"
                                                    sprSchER_Sheet1.Cells(0, 2).Text = SubInnerNode.InnerText
                                                Case "Repair"
                                                    sprSchER_Sheet1.Cells(1, 2).Text = SubInnerNode.InnerText
                                                Case "Compensation"
                                                    sprSchER_Sheet1.Cells(2, 2).Text = SubInnerNode.InnerText
                                                Case "Insurance"
                                                    sprSchER_Sheet1.Cells(3, 2).Text = SubInnerNode.InnerText
                                                Case "WorkStafWelfareExp"
                                                    sprSchER_Sheet1.Cells(4, 2).Text = SubInnerNode.InnerText
                                                Case "EntertainHospit"
                                                    sprSchER_Sheet1.Cells(5, 2).Text = SubInnerNode.InnerText
                                                Case "Advertisement"
                                                    sprSchER_Sheet1.Cells(6, 2).Text = SubInnerNode.InnerText
                                                Case "Commission"
                                                    sprSchER_Sheet1.Cells(7, 2).Text = SubInnerNode.InnerText
                                                Case "Royalty"
                                                    sprSchER_Sheet1.Cells(8, 2).Text = SubInnerNode.InnerText
                                                Case "PrfnlCsulncyFee"
                                                    sprSchER_Sheet1.Cells(9, 2).Text = SubInnerNode.InnerText
                                                Case "CovncTrvlExp"
                                                    sprSchER_Sheet1.Cells(10, 2).Text = SubInnerNode.InnerText
                                                Case "ForegTrvExp"
                                                    sprSchER_Sheet1.Cells(11, 2).Text = SubInnerNode.InnerText
                                                Case "Shlrship"
                                                    sprSchER_Sheet1.Cells(12, 2).Text = SubInnerNode.InnerText
                                                Case "Gift"
                                                    sprSchER_Sheet1.Cells(13, 2).Text = SubInnerNode.InnerText
                                                Case "RatesTaxPaidPayGovt"
                                                    sprSchER_Sheet1.Cells(17, 2).Text = SubInnerNode.InnerText
                                                Case "AuditFee"
                                                    sprSchER_Sheet1.Cells(18, 2).Text = SubInnerNode.InnerText
                                                Case "TotothRevExp"
                                                    sprSchER_Sheet1.Cells(19, 2).Text = SubInnerNode.InnerText
                                                Case "ExpTotal"
                                                    sprSchER_Sheet1.Cells(20, 2).Text = SubInnerNode.InnerText
                                                Case "BadDebts"
                                                    sprSchER_Sheet1.Cells(21, 2).Text = SubInnerNode.InnerText
                                                Case "Provision"
                                                    sprSchER_Sheet1.Cells(22, 2).Text = SubInnerNode.InnerText
                                                Case "Interest"
                                                    sprSchER_Sheet1.Cells(23, 2).Text = SubInnerNode.InnerText
                                                Case "DepAmoztion"
                                                    sprSchER_Sheet1.Cells(24, 2).Text = SubInnerNode.InnerText
                                                Case "TotRevExp"
                                                    sprSchER_Sheet1.Cells(25, 2).Text = SubInnerNode.InnerText
                                            End Select
                                        End If
                                    Next j
                                End If
                        End Select
                    End If
                Next i
            End If
        End If
        ' Reached whether or not ScheduleER existed. If ScheduleEC is absent the method returns
        ' here, after the ER controls have already been filled.
        xNod = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEC", nsmgr)
        If xNod Is Nothing Then Exit Sub
        ' Next free row of sprSchEC_Sheet1, independent of the ER detail counter. It also starts
        ' at 0 on each call.
        Dim row1 As Short = 0
        Dim SubChildNodeEC As System.Xml.XmlNode
        If xNod.HasChildNodes = True Then
            For i = 0 To xNod.ChildNodes.Count - 1
                SubChildNodeEC = xNod.ChildNodes(i)
                If Not SubChildNodeEC Is Nothing Then
                    Select Case SubChildNodeEC.Name.Replace(strVar, "")
                        ' Previous-year values go to the text boxes without the "2" suffix. The
                        ' deemed-application group below writes to the matching boxes that end in
                        ' "2".
                        Case "OutOfIncDuringPrevYear"
                            If SubChildNodeEC.HasChildNodes = True Then
                                For j = 0 To SubChildNodeEC.ChildNodes.Count - 1
                                    SubInnerNode = SubChildNodeEC.ChildNodes(j)
                                    If Not SubInnerNode Is Nothing Then
                                        Select Case SubInnerNode.Name.Replace(strVar, "")
                                            Case "AddCapWork"
                                                txtSchECCapitalWork.Text = SubInnerNode.InnerText
                                            Case "AcqtFixAsst"
                                                txtSchECCapAsset.Text = SubInnerNode.InnerText
                                            Case "TotofAddCapAcq"
                                                txtCapTotal.Text = SubInnerNode.InnerText
                                            Case "NetTrasferCapAsst"
                                                txtNetTrasferCapAsst.Text = SubInnerNode.InnerText
                                            Case "Exetnus111A"
                                                txtSchECExempt.Text = SubInnerNode.InnerText
                                            Case "NetTranfCapAssExeus111A"
                                                txtSchECConsi.Text = SubInnerNode.InnerText
                                            Case "OthersInc"
                                                ' Each child of "OthersInc" is one entry, written as
                                                ' one row of sprSchEC_Sheet1. Unlike the ER list,
                                                ' there is no split by field count: every entry
                                                ' closes on OthAmount.
                                                For iCtr = 0 To SubInnerNode.ChildNodes.Count - 1
                                                    SubChildNodeDepreciationOnBlock = SubInnerNode.ChildNodes(iCtr)
                                                    If SubChildNodeDepreciationOnBlock.HasChildNodes = True Then
                                                        For l = 0 To SubChildNodeDepreciationOnBlock.ChildNodes.Count - 1
                                                            ' As in the ER list, the grid is extended by one row
                                                            ' just before writing, whenever the counter has
                                                            ' reached its end.
                                                            If row1 > sprSchEC_Sheet1.RowCount - 1 Then sprSchEC_Sheet1.RowCount += 1
                                                            Select Case SubChildNodeDepreciationOnBlock.ChildNodes(l).Name.Replace(strVar, "")
                                                                Case "OthNatOfInc"
                                                                    sprSchEC_Sheet1.Cells(row1, 0).Text = SubChildNodeDepreciationOnBlock.ChildNodes(l).InnerText
                                                                Case "OthAmount"
                                                                    sprSchEC_Sheet1.Cells(row1, 1).Text = SubChildNodeDepreciationOnBlock.ChildNodes(l).InnerText
                                                                    ' Example: two entries, ("Tools", "300") then
                                                                    ' ("Furniture", "450"). They fill rows 0 and 1, and
                                                                    ' row1 ends at 2. An entry without OthAmount does
                                                                    ' not advance the row, so the next entry writes into
                                                                    ' the same row.
                                                                    row1 = row1 + 1
                                                            End Select
                                                        Next l
                                                    End If
                                                Next iCtr
                                            ' The EC totals go to text boxes. These appear after
                                            ' the "OthersInc" list in the Select Case, but since
                                            ' matching is by name, their position in the XML does
                                            ' not matter.
                                            Case "TotofOthCapExp"
                                                txtSchECDesc.Text = SubInnerNode.InnerText
                                            Case "TotofCapExp"
                                                txtSchECTotal.Text = SubInnerNode.InnerText
                                        End Select
                                    End If
                                Next j
                            End If
                        ' The second EC group fills only the "2" text boxes. It has no case for
                        ' "OthersInc" or TotofOthCapExp, so sprSchEC_Sheet1 and txtSchECDesc are
                        ' filled from the first group alone.
                        Case "AmtUtilDeemedToAppEarYear"
                            If SubChildNodeEC.HasChildNodes = True Then
                                For j = 0 To SubChildNodeEC.ChildNodes.Count - 1
                                    SubInnerNode = SubChildNodeEC.ChildNodes(j)
                                    If Not SubInnerNode Is Nothing Then
                                        Select Case SubInnerNode.Name.Replace(strVar, "")
                                            Case "AddCapWork"
                                                txtSchECCapitalWork2.Text = SubInnerNode.InnerText
                                            Case "AcqtFixAsst"
                                                txtSchECCapAsset2.Text = SubInnerNode.InnerText
                                            Case "TotofAddCapAcq"
                                                txtCapTotal2.Text = SubInnerNode.InnerText
                                            Case "NetTrasferCapAsst"
                                                txtNetTrasferCapAsst2.Text = SubInnerNode.InnerText
                                            Case "Exetnus111A"
                                                txtSchECExempt2.Text = SubInnerNode.InnerText
                                            Case "NetTranfCapAssExeus111A"
                                                txtSchECConsi2.Text = SubInnerNode.InnerText
                                            Case "TotofCapExp"
                                                txtSchECTotal2.Text = SubInnerNode.InnerText
                                        End Select
                                    End If
                                Next j
                            End If
                    End Select
                End If
            Next i
        End If
    End Sub
End Class
