' Fills the form's MAT and DDT schedule grids and its combo boxes from an imported return XML
' document. Each method finds its schedule element anywhere in the document with an XPath search
' under the caller's namespace manager. It then walks that element's children in document order,
' strips the strVar prefix from each name and routes values to fixed grid cells by position.
' Numbers pass through Val, so non-numeric text becomes zero, and any runtime error skips only the
' statement that failed. ImportDDT calls DDTAdvanceNext once for each child beyond the third
' before it writes any cell.
Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub ImportScheduleMAT(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, a missing child (an index past the end of ChildNodes) raises an error
        ' that skips just that assignment, so the cell keeps its earlier value and the lines after
        ' it still run.
        On Error Resume Next
        Dim node As XmlNode
        Dim childnode As XmlNode
        ' The leading // matches the element at any depth, and only the first match is used; if
        ' the XPath call throws, node stays Nothing and the sub exits.
        node = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleMAT", nsmgr)
        If node Is Nothing Then Exit Sub

        Dim intCnt As Integer
        For intCnt = 0 To node.ChildNodes.Count - 1
            childnode = node.ChildNodes(intCnt)
            If childnode Is Nothing Then Continue For
            ' Replace removes every occurrence of strVar from the name, so a prefixed name reduces
            ' to the bare case label, and a name without the prefix matches as it stands.
            Select Case childnode.Name.Replace(strVar, "")
                Case "PLAcntPrepSchedVICompAct"
                    ' Only the exact text "1" maps to Yes; "0", empty text or any other value
                    ' shows No.
                    If childnode.InnerText = "1" Then
                        cboPLAcntPrepSchedVICompAct.Text = "Yes"
                    Else
                        cboPLAcntPrepSchedVICompAct.Text = "No"
                    End If
                Case "PLAcctFlg"
                    If childnode.InnerText = "1" Then
                        cboPLAcctFlg.Text = "Yes"
                    Else
                        cboPLAcctFlg.Text = "No"
                    End If
                Case "PLAcntPrepAsperAGM"
                    If childnode.InnerText = "1" Then
                        cboPLAcntPrepAsperAGM.Text = "Yes"
                    Else
                        cboPLAcntPrepAsperAGM.Text = "No"
                    End If
                Case "ProfAfterTaxPLAcnt"
                    ' Val reads the leading numeric part of the text, e.g. "1250.50" gives 1250.5,
                    ' while non-numeric text gives 0.
                    sprMAT_Sheet1.Cells(0, 4).Value = Val(childnode.ChildNodes(0).InnerText)
                Case "Additions"
                    ' This is a plain string comparison of the assessment year: "2018-19" >=
                    ' "2017-18" holds because the strings first differ at the fourth digit, while
                    ' "2016-17" falls to the older layout. The newer layout carries fourteen
                    ' additions mapped to rows 2 through 15 of column 4.
                    If strAY >= "2017-18" Then
                        sprMAT_Sheet1.Cells(2, 4).Value = Val(childnode.ChildNodes(0).InnerText)
                        sprMAT_Sheet1.Cells(3, 4).Value = Val(childnode.ChildNodes(1).InnerText)
                        sprMAT_Sheet1.Cells(4, 4).Value = Val(childnode.ChildNodes(2).InnerText)
                        sprMAT_Sheet1.Cells(5, 4).Value = Val(childnode.ChildNodes(3).InnerText)
                        sprMAT_Sheet1.Cells(6, 4).Value = Val(childnode.ChildNodes(4).InnerText)
                        sprMAT_Sheet1.Cells(7, 4).Value = Val(childnode.ChildNodes(5).InnerText)
                        sprMAT_Sheet1.Cells(8, 4).Value = Val(childnode.ChildNodes(6).InnerText)
                        sprMAT_Sheet1.Cells(9, 4).Value = Val(childnode.ChildNodes(7).InnerText)
                        sprMAT_Sheet1.Cells(10, 4).Value = Val(childnode.ChildNodes(8).InnerText)
                        sprMAT_Sheet1.Cells(11, 4).Value = Val(childnode.ChildNodes(9).InnerText)
                        sprMAT_Sheet1.Cells(12, 4).Value = Val(childnode.ChildNodes(10).InnerText)
                        sprMAT_Sheet1.Cells(13, 4).Value = Val(childnode.ChildNodes(11).InnerText)
                        sprMAT_Sheet1.Cells(14, 4).Value = Val(childnode.ChildNodes(12).InnerText)
                        sprMAT_Sheet1.Cells(15, 4).Value = Val(childnode.ChildNodes(13).InnerText)
                    Else
                        ' The older layout has twelve additions, and the tenth child goes to row
                        ' 12, so row 11 is left as it was and the later children shift down by one
                        ' row.
                        sprMAT_Sheet1.Cells(2, 4).Value = Val(childnode.ChildNodes(0).InnerText)
                        sprMAT_Sheet1.Cells(3, 4).Value = Val(childnode.ChildNodes(1).InnerText)
                        sprMAT_Sheet1.Cells(4, 4).Value = Val(childnode.ChildNodes(2).InnerText)
                        sprMAT_Sheet1.Cells(5, 4).Value = Val(childnode.ChildNodes(3).InnerText)
                        sprMAT_Sheet1.Cells(6, 4).Value = Val(childnode.ChildNodes(4).InnerText)
                        sprMAT_Sheet1.Cells(7, 4).Value = Val(childnode.ChildNodes(5).InnerText)
                        sprMAT_Sheet1.Cells(8, 4).Value = Val(childnode.ChildNodes(6).InnerText)
                        sprMAT_Sheet1.Cells(9, 4).Value = Val(childnode.ChildNodes(7).InnerText)
                        sprMAT_Sheet1.Cells(10, 4).Value = Val(childnode.ChildNodes(8).InnerText)
                        sprMAT_Sheet1.Cells(12, 4).Value = Val(childnode.ChildNodes(9).InnerText)
                        sprMAT_Sheet1.Cells(13, 4).Value = Val(childnode.ChildNodes(10).InnerText)
                        sprMAT_Sheet1.Cells(14, 4).Value = Val(childnode.ChildNodes(11).InnerText)
                    End If

                Case "Deducts"
                    ' The same year split applies to deductions: in the newer layout, twelve
                    ' children fill rows 17 to 28 in order.
                    If strAY >= "2017-18" Then
                        sprMAT_Sheet1.Cells(17, 4).Value = Val(childnode.ChildNodes(0).InnerText)
                        sprMAT_Sheet1.Cells(18, 4).Value = Val(childnode.ChildNodes(1).InnerText)
                        sprMAT_Sheet1.Cells(19, 4).Value = Val(childnode.ChildNodes(2).InnerText)
                        sprMAT_Sheet1.Cells(20, 4).Value = Val(childnode.ChildNodes(3).InnerText)
                        sprMAT_Sheet1.Cells(21, 4).Value = Val(childnode.ChildNodes(4).InnerText)
                        sprMAT_Sheet1.Cells(22, 4).Value = Val(childnode.ChildNodes(5).InnerText)
                        sprMAT_Sheet1.Cells(23, 4).Value = Val(childnode.ChildNodes(6).InnerText)
                        sprMAT_Sheet1.Cells(24, 4).Value = Val(childnode.ChildNodes(7).InnerText)
                        sprMAT_Sheet1.Cells(25, 4).Value = Val(childnode.ChildNodes(8).InnerText)
                        sprMAT_Sheet1.Cells(26, 4).Value = Val(childnode.ChildNodes(9).InnerText)
                        sprMAT_Sheet1.Cells(27, 4).Value = Val(childnode.ChildNodes(10).InnerText)
                        sprMAT_Sheet1.Cells(28, 4).Value = Val(childnode.ChildNodes(11).InnerText)
                    Else
                        sprMAT_Sheet1.Cells(17, 4).Value = Val(childnode.ChildNodes(0).InnerText)
                        sprMAT_Sheet1.Cells(18, 4).Value = Val(childnode.ChildNodes(1).InnerText)
                        sprMAT_Sheet1.Cells(19, 4).Value = Val(childnode.ChildNodes(2).InnerText)
                        sprMAT_Sheet1.Cells(20, 4).Value = Val(childnode.ChildNodes(3).InnerText)
                        sprMAT_Sheet1.Cells(21, 4).Value = Val(childnode.ChildNodes(4).InnerText)
                        sprMAT_Sheet1.Cells(22, 4).Value = Val(childnode.ChildNodes(5).InnerText)
                        sprMAT_Sheet1.Cells(23, 4).Value = Val(childnode.ChildNodes(6).InnerText)
                        ' In the older layout, the eighth child skips row 24 and lands in row 25,
                        ' so its ten children cover rows 17–23 and 25–27.
                        sprMAT_Sheet1.Cells(25, 4).Value = Val(childnode.ChildNodes(7).InnerText)
                        sprMAT_Sheet1.Cells(26, 4).Value = Val(childnode.ChildNodes(8).InnerText)
                        sprMAT_Sheet1.Cells(27, 4).Value = Val(childnode.ChildNodes(9).InnerText)
                    End If
                Case "BookProfUs115JB"
                    sprMAT_Sheet1.Cells(29, 4).Value = Val(childnode.InnerText)
                Case "FinancialStamentFlag"
                    ' Unlike the 1/0 flags above, this flag is tested against "Y", and the Yes/No
                    ' text goes into a grid cell rather than a combo box.
                    If childnode.InnerText = "Y" Then
                        sprMAT_Sheet1.Cells(30, 4).Value = "Yes"
                    Else
                        sprMAT_Sheet1.Cells(30, 4).Value = "No"
                    End If
                Case "AdditionsProfUs115JB"
                    ' Five children map by position to rows 32–36; row 37 is not written here, and
                    ' the deductions below start at row 38.
                    sprMAT_Sheet1.Cells(32, 4).Value = Val(childnode.ChildNodes(0).InnerText)
                    sprMAT_Sheet1.Cells(33, 4).Value = Val(childnode.ChildNodes(1).InnerText)
                    sprMAT_Sheet1.Cells(34, 4).Value = Val(childnode.ChildNodes(2).InnerText)
                    sprMAT_Sheet1.Cells(35, 4).Value = Val(childnode.ChildNodes(3).InnerText)
                    sprMAT_Sheet1.Cells(36, 4).Value = Val(childnode.ChildNodes(4).InnerText)
                Case "DeductionsProfUs115JB"
                    sprMAT_Sheet1.Cells(38, 4).Value = Val(childnode.ChildNodes(0).InnerText)
                    sprMAT_Sheet1.Cells(39, 4).Value = Val(childnode.ChildNodes(1).InnerText)
                    sprMAT_Sheet1.Cells(40, 4).Value = Val(childnode.ChildNodes(2).InnerText)
                    sprMAT_Sheet1.Cells(41, 4).Value = Val(childnode.ChildNodes(3).InnerText)
                    sprMAT_Sheet1.Cells(42, 4).Value = Val(childnode.ChildNodes(4).InnerText)
                Case "DeemedTotalIncUs115JB"
                    sprMAT_Sheet1.Cells(43, 4).Value = Val(childnode.InnerText)
                Case "TaxPayableUs115JB"
                    sprMAT_Sheet1.Cells(44, 4).Value = Val(childnode.InnerText)
            End Select
        Next
    End Sub

    Private Sub ImportDDT(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim j, TotRow As Integer
        Dim node As XmlNode
        Dim childnode, childchildnode As XmlNode
        Dim i, chkCnt As Integer
        ' chkCnt counts TaxPaymentOnDDTndBBS entries across every DDT element, so each payment
        ' gets its own row in the details grid.
        chkCnt = 0
        node = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDDT", nsmgr)
        If node Is Nothing Then Exit Sub

        If node.HasChildNodes = True Then

            ' This makes one DDTAdvanceNext call per child beyond the third: with five children,
            ' TotRow is 7 and the loop runs for i = 6 and 7, which is twice.
            If node.ChildNodes.Count > 3 Then
                TotRow = node.ChildNodes.Count + 2
                For i = 6 To TotRow
                    DDTAdvanceNext()
                Next
            End If

            ' j indexes all children of ScheduleDDT, not only DDT elements, so child j fills
            ' column j + 4 of the DDT grid; a non-DDT sibling leaves its column unwritten and
            ' later entries keep their shifted columns.
            For j = 0 To node.ChildNodes.Count - 1
                childnode = node.ChildNodes(j)
                If childnode Is Nothing Then Continue For

                Select Case childnode.Name.Replace(strVar, "")
                    Case "DDT"
                        For i = 0 To childnode.ChildNodes.Count - 1
                            childchildnode = childnode.ChildNodes(i)
                            If childchildnode Is Nothing Then Continue For
                            Select Case childchildnode.Name.Replace(strVar, "")
                                Case "DateOfDeclareDividProfDomesComp"
                                    ' IsDate and CDate parse with the current culture, and the
                                    ' date is then rewritten as day/month/year text; an unparsable
                                    ' date leaves the cell unchanged.
                                    If (IsDate(childchildnode.InnerText)) Then sprDDT_Sheet1.Cells(0, j + 4).Text = CDate(childchildnode.InnerText).ToString("dd/MM/yyyy")
                                Case "RateDividPrevYr"
                                    sprDDT_Sheet1.Cells(1, j + 4).Value = Val(childchildnode.InnerText)
                                Case "AmtAnyDividDeclarOrPaid"
                                    sprDDT_Sheet1.Cells(2, j + 4).Value = Val(childchildnode.InnerText)
                                Case "AmtRednAsPer115O1A"
                                    sprDDT_Sheet1.Cells(3, j + 4).Value = Val(childchildnode.InnerText)
                                Case "TaxPayOnDividDeclarOrPaid"
                                    ' Four tax components go to rows 4–7 of the same column,
                                    ' matched by child position rather than by name.
                                    sprDDT_Sheet1.Cells(4, j + 4).Value = Val(childchildnode.ChildNodes(0).InnerText)
                                    sprDDT_Sheet1.Cells(5, j + 4).Value = Val(childchildnode.ChildNodes(1).InnerText)
                                    sprDDT_Sheet1.Cells(6, j + 4).Value = Val(childchildnode.ChildNodes(2).InnerText)
                                    sprDDT_Sheet1.Cells(7, j + 4).Value = Val(childchildnode.ChildNodes(3).InnerText)
                                Case "IntPayUs115P"
                                    sprDDT_Sheet1.Cells(8, j + 4).Value = Val(childchildnode.InnerText)
                                Case "AddLITPlusIntrestPayable"
                                    sprDDT_Sheet1.Cells(9, j + 4).Value = Val(childchildnode.InnerText)
                                Case "TaxPaymentOnDDTndBBS"
                                    chkCnt = chkCnt + 1
                                    ' The details grid grows by one row only when the counter
                                    ' passes the existing row count, so rows already present are
                                    ' overwritten from the top first.
                                    If chkCnt > sprDDTDetails_Sheet1.RowCount Then
                                        sprDDTDetails_Sheet1.RowCount += 1
                                    End If
                                    ' Column 0 records the 1-based position of the parent entry
                                    ' among the ScheduleDDT children, e.g. j = 0 writes "1", which
                                    ' ties each payment row to its column in the DDT grid.
                                    sprDDTDetails_Sheet1.Cells(chkCnt - 1, 0).Text = (j + 1).ToString
                                    If (IsDate(childchildnode.ChildNodes(0).InnerText)) Then sprDDTDetails_Sheet1.Cells(chkCnt - 1, 1).Text = CDate(childchildnode.ChildNodes(0).InnerText).ToString("dd/MM/yyyy")
                                    ' The second child is itself a pair whose two parts fill
                                    ' columns 2 and 3; these and the remaining fields are copied
                                    ' as raw text, not passed through Val.
                                    sprDDTDetails_Sheet1.Cells(chkCnt - 1, 2).Text = childchildnode.ChildNodes(1).ChildNodes(0).InnerText
                                    sprDDTDetails_Sheet1.Cells(chkCnt - 1, 3).Text = childchildnode.ChildNodes(1).ChildNodes(1).InnerText
                                    sprDDTDetails_Sheet1.Cells(chkCnt - 1, 4).Text = childchildnode.ChildNodes(2).InnerText
                                    sprDDTDetails_Sheet1.Cells(chkCnt - 1, 5).Text = childchildnode.ChildNodes(3).InnerText
                                    sprDDTDetails_Sheet1.Cells(chkCnt - 1, 6).Text = childchildnode.ChildNodes(4).InnerText

                                Case "TaxAndInterestPaid"
                                    ' Rows 10 and 11 take the paid and net amounts, and Val keeps
                                    ' a leading sign, e.g. "-500" gives -500.
                                    sprDDT_Sheet1.Cells(10, j + 4).Value = Val(childchildnode.InnerText)
                                Case "NetDDTPayableOrRefund"
                                    sprDDT_Sheet1.Cells(11, j + 4).Value = Val(childchildnode.InnerText)
                            End Select
                        Next
                End Select
            Next
        End If
    End Sub

End Class
