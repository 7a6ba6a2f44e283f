' Two routines copy figures from a loaded XML return into this form's controls. Each finds one
' element through the XPath "//" followed by the prefix and the root name, resolved against the
' supplied namespace manager. Each then walks that element's children and matches each child's
' name, with the prefix removed, against fixed element names. The first routine fills audit combo
' boxes, text boxes and two grids (audit sections and business activity). The second writes
' balance sheet values into column 6 of a grid at fixed rows, choosing each value by child
' position rather than by name. Both run under On Error Resume Next, so a failing statement is
' skipped and the rest of the import continues.
Imports System.Xml
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc and nsmgr come in ByRef but are only read here. strVar is the element-name prefix
    ''' that is stripped before matching, and RootNodeName names the section element to import.
    ''' </summary>
    Private Sub ImportPartA_GEN2(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, a failed statement (such as a CDate on unparsable text, or indexing
        ' into a child that is not there) is abandoned and the next statement runs. A failed
        ' assignment therefore leaves that control's previous text in place instead of stopping
        ' the whole import.
        On Error Resume Next
        ' i is the next row to write in the audit-section grid. It is declared outside the loops,
        ' so AuditDetails rows keep counting across every AuditInfo element met under the root.
        Dim i As Integer
        i = 0
        Dim XmlNodes As XmlNode
        ' Only the first element matching prefix plus root name anywhere in the document is used.
        ' For example, strVar "P:" and RootNodeName "PartA_GEN2" give the path "//P:PartA_GEN2",
        ' which nsmgr must be able to resolve.
        XmlNodes = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' If there is no such section, the routine leaves every control untouched.
        If XmlNodes Is Nothing Then
            Exit Sub
        End If
        If XmlNodes.HasChildNodes Then
            For j As Integer = 0 To (XmlNodes.ChildNodes.Count - 1)
                Dim XmlNodes1 As XmlNode
                XmlNodes1 = XmlNodes.ChildNodes(j)
                If XmlNodes1 IsNot Nothing Then
                    ' Replace removes every occurrence of the prefix from the name, not only a
                    ' leading one. For example, "P:AuditInfo" becomes "AuditInfo". Children whose
                    ' stripped names match no Case are ignored.
                    Select Case XmlNodes1.Name.Replace(strVar, "")
                        Case "AuditInfo"
                            If XmlNodes1.HasChildNodes Then
                                For k As Integer = 0 To (XmlNodes1.ChildNodes.Count - 1)
                                    Dim XmlNodes2 As XmlNode
                                    XmlNodes2 = XmlNodes1.ChildNodes(k)
                                    If XmlNodes2 IsNot Nothing Then
                                        Select Case XmlNodes2.Name.Replace(strVar, "")
                                            Case "LiableSec44AAflg"
                                                ' Only the exact text "Y" selects "Yes". Any other
                                                ' value, including "y", "N" or an empty element,
                                                ' selects "No".
                                                If XmlNodes2.InnerText = "Y" Then
                                                    cboSec44AAYesNo.Text = "Yes"
                                                Else
                                                    cboSec44AAYesNo.Text = "No"
                                                End If
                                            Case "LiableSec44ABflg"
                                                If XmlNodes2.InnerText = "Y" Then
                                                    cboSec44ABabYesNo.Text = "Yes"
                                                Else
                                                    cboSec44ABabYesNo.Text = "No"
                                                End If
                                            Case "AuditAccountantFlg"
                                                If XmlNodes2.InnerText = "Y" Then
                                                    cboAccountant.Text = "Yes"
                                                Else
                                                    cboAccountant.Text = "No"
                                                End If
                                            Case "AuditReportFurnishDate"
                                                ' The element text is parsed by CDate under the
                                                ' current culture and rewritten in day/month/year
                                                ' order for the mask. For example, "2023-09-30"
                                                ' becomes "30/09/2023". If parsing fails, the mask
                                                ' keeps its old text.
                                                mskFurnishingDate.Text = Format(CDate(XmlNodes2.InnerText), "dd/MM/yyyy")
                                            Case "AuditorName"
                                                txtAuditorName.Text = XmlNodes2.InnerText
                                            Case "AuditorMemNo"
                                                txtAuditorMembershipNo.Text = XmlNodes2.InnerText
                                            Case "AudFrmName"
                                                txtAuditorNameProprietorshipFirm.Text = XmlNodes2.InnerText
                                            Case "AudFrmPAN"
                                                mskAuditorPAN.Text = XmlNodes2.InnerText
                                            Case "AuditDate"
                                                mskDateofAuditReport1.Text = Format(CDate(XmlNodes2.InnerText), "dd/MM/yyyy")
                                            Case "AuditDetails"
                                                ' The grid grows by one row only when i has reached
                                                ' the last row, so a spare empty row always remains
                                                ' below the one being written. For example, with
                                                ' RowCount 3, i = 0 and 1 write without growth. At i
                                                ' = 2, the test 2 < 2 is false, RowCount becomes 4,
                                                ' and row 2 is written.
                                                If Not (i < (sprAuditSec_Sheet1.RowCount - 1)) Then
                                                    sprAuditSec_Sheet1.RowCount += 1
                                                End If
                                                ' Each entry is read by position: the first child's
                                                ' text goes to column 0 and the second child's date
                                                ' goes to column 1, formatted as above. A missing
                                                ' second child leaves column 1 as it was.
                                                sprAuditSec_Sheet1.Cells(i, 0).Text = XmlNodes2.ChildNodes(0).InnerText
                                                sprAuditSec_Sheet1.Cells(i, 1).Text = Format(CDate(XmlNodes2.ChildNodes(1).InnerText), "dd/MM/yyyy")
                                                ' Once any row of the grid holds content, the combo
                                                ' is set to "Yes". Nothing in this routine ever sets
                                                ' it back to "No".
                                                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                                                    cbo92E.Text = "Yes"
                                                End If
                                                ' i advances even when a write above failed, so a
                                                ' broken entry still uses up its row.
                                                i += 1
                                        End Select
                                    End If
                                Next
                            End If
                        ' In this section the grid row equals the child's position K.
                        ' Non-"Business" children therefore leave their row blank, and later
                        ' Business entries do not move up.
                        Case "NatOfBus"
                            If XmlNodes1.HasChildNodes Then
                                ' The grid is enlarged to the child count only when there are more
                                ' than five children. Otherwise the existing row count is kept,
                                ' and it is never reduced here.
                                If XmlNodes1.ChildNodes.Count > 5 Then
                                    sprBusinessActivity_Sheet1.RowCount = XmlNodes1.ChildNodes.Count
                                End If
                                For K As Integer = 0 To XmlNodes1.ChildNodes.Count - 1
                                    If XmlNodes1.ChildNodes.Item(K) IsNot Nothing Then
                                        Select Case XmlNodes1.ChildNodes.Item(K).Name.Replace(strVar, "")
                                            Case "Business"
                                                ' Column 0 takes the first child's text, and column
                                                ' 1 takes the first grandchild under the second
                                                ' child. Both are found by position, not by element
                                                ' name.
                                                sprBusinessActivity_Sheet1.Cells(K, 0).Text = XmlNodes1.ChildNodes.Item(K).ChildNodes.Item(0).InnerText
                                                sprBusinessActivity_Sheet1.Cells(K, 1).Text = XmlNodes1.ChildNodes.Item(K).ChildNodes.Item(1).ChildNodes.Item(0).InnerText
                                                ' XmlNodeList.Item returns Nothing for an index past
                                                ' the end, so this test lets an entry with only two
                                                ' children leave column 2 empty without raising an
                                                ' error.
                                                If XmlNodes1.ChildNodes.Item(K).ChildNodes.Item(2) IsNot Nothing Then
                                                    sprBusinessActivity_Sheet1.Cells(K, 2).Text = XmlNodes1.ChildNodes.Item(K).ChildNodes.Item(2).InnerText
                                                End If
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
    ''' This routine fills the balance sheet grid with one value per row, all in column 6. Each XML
    ''' value is picked by its position among its siblings, so the XML must carry every child in the
    ''' expected order. An omitted optional element would shift later values into the wrong rows.
    ''' </summary>
    Private Sub ImportPARTA_BS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Each cell assignment stands alone under Resume Next. A missing child only loses that one
        ' cell, and the rest of the sheet still loads.
        On Error Resume Next
        Dim XmlNodes As XmlNode
        ' value is the target column index, and it is the same for every write in this routine.
        Dim value As Integer = 6
        ' This is the same root lookup as in the general-information import: the first element
        ' matching "//" plus prefix plus root name.
        XmlNodes = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XmlNodes Is Nothing Then
            Exit Sub
        End If
        If XmlNodes.HasChildNodes Then
            ' Top-level children are dispatched by their prefix-stripped name. FundSrc and
            ' FundApply are walked one level deeper, while NoBooksOfAccBS is read directly.
            For j As Integer = 0 To XmlNodes.ChildNodes.Count - 1
                Dim XmlNodes1 As XmlNode
                XmlNodes1 = XmlNodes.ChildNodes(j)
                If XmlNodes1 IsNot Nothing Then
                    Select Case XmlNodes1.Name.Replace(strVar, "")
                        Case "FundSrc"
                            If XmlNodes1.HasChildNodes Then
                                For k As Integer = 0 To (XmlNodes1.ChildNodes.Count - 1)
                                    Dim XmlNodes2 As XmlNode
                                    XmlNodes2 = XmlNodes1.ChildNodes(k)
                                    If XmlNodes2 IsNot Nothing Then
                                        Select Case XmlNodes2.Name.Replace(strVar, "")
                                            Case "PropFund"
                                                ' The first child goes to row 1, the five children
                                                ' of the second child go to rows 3 to 7, and the
                                                ' third child goes to row 8. Row 2 is not written by
                                                ' this routine.
                                                sprBalanceSheet_Sheet1.Cells(1, value).Text = XmlNodes2.ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(3, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(4, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(5, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(6, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(3).InnerText
                                                sprBalanceSheet_Sheet1.Cells(7, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(4).InnerText
                                                sprBalanceSheet_Sheet1.Cells(8, value).Text = XmlNodes2.ChildNodes(2).InnerText
                                            Case "LoanFunds"
                                                ' Three nested groups are spread over rows 11 to 21,
                                                ' skipping rows 12 and 17. Only the first child of
                                                ' the third group is read.
                                                sprBalanceSheet_Sheet1.Cells(11, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(13, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(1).ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(14, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(1).ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(15, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(1).ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(16, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(18, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(19, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(20, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(21, value).Text = XmlNodes2.ChildNodes(2).ChildNodes(0).InnerText
                                            Case "DeferredTax"
                                                ' InnerText joins the text of all descendants. A
                                                ' single-valued element therefore yields just its
                                                ' number.
                                                sprBalanceSheet_Sheet1.Cells(22, value).Text = XmlNodes2.InnerText
                                            Case "TotFundSrc"
                                                sprBalanceSheet_Sheet1.Cells(23, value).Text = XmlNodes2.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "FundApply"
                            If XmlNodes1.HasChildNodes Then
                                For k As Integer = 0 To (XmlNodes1.ChildNodes.Count - 1)
                                    Dim XmlNodes2 As XmlNode
                                    XmlNodes2 = XmlNodes1.ChildNodes(k)
                                    If XmlNodes2 IsNot Nothing Then
                                        Select Case XmlNodes2.Name.Replace(strVar, "")
                                            Case "FixedAsset"
                                                ' The five children map one-to-one onto rows 25 to
                                                ' 29 in document order.
                                                sprBalanceSheet_Sheet1.Cells(25, value).Text = XmlNodes2.ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(26, value).Text = XmlNodes2.ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(27, value).Text = XmlNodes2.ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(28, value).Text = XmlNodes2.ChildNodes(3).InnerText
                                                sprBalanceSheet_Sheet1.Cells(29, value).Text = XmlNodes2.ChildNodes(4).InnerText
                                            Case "Investments"
                                                ' The first group fills rows 32 to 34 and the second
                                                ' fills rows 36 to 39. The third child goes to row
                                                ' 40, and row 35 is left alone.
                                                sprBalanceSheet_Sheet1.Cells(32, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(33, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(34, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(36, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(37, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(38, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(39, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(3).InnerText
                                                sprBalanceSheet_Sheet1.Cells(40, value).Text = XmlNodes2.ChildNodes(2).InnerText
                                            Case "CurrAssetLoanAdv"
                                                ' This is the deepest mapping, three levels down,
                                                ' covering rows 44 to 75 with gaps at 50, 56, 62, 63
                                                ' and 69. The first child alone spans rows 44 to 55,
                                                ' the second 57 to 60, the third row 61, and the
                                                ' fourth 64 to 75.
                                                sprBalanceSheet_Sheet1.Cells(44, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(45, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(46, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(47, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(3).InnerText
                                                sprBalanceSheet_Sheet1.Cells(48, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(4).InnerText
                                                sprBalanceSheet_Sheet1.Cells(49, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(51, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(2).ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(52, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(2).ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(53, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(2).ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(54, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(3).InnerText
                                                sprBalanceSheet_Sheet1.Cells(55, value).Text = XmlNodes2.ChildNodes(0).ChildNodes(4).InnerText
                                                sprBalanceSheet_Sheet1.Cells(57, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(58, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(59, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(60, value).Text = XmlNodes2.ChildNodes(1).ChildNodes(3).InnerText
                                                sprBalanceSheet_Sheet1.Cells(61, value).Text = XmlNodes2.ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(64, value).Text = XmlNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(65, value).Text = XmlNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(66, value).Text = XmlNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(67, value).Text = XmlNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(3).InnerText
                                                sprBalanceSheet_Sheet1.Cells(68, value).Text = XmlNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(4).InnerText
                                                sprBalanceSheet_Sheet1.Cells(70, value).Text = XmlNodes2.ChildNodes(3).ChildNodes(1).ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(71, value).Text = XmlNodes2.ChildNodes(3).ChildNodes(1).ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(72, value).Text = XmlNodes2.ChildNodes(3).ChildNodes(1).ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(73, value).Text = XmlNodes2.ChildNodes(3).ChildNodes(1).ChildNodes(3).InnerText
                                                sprBalanceSheet_Sheet1.Cells(74, value).Text = XmlNodes2.ChildNodes(3).ChildNodes(1).ChildNodes(4).InnerText
                                                sprBalanceSheet_Sheet1.Cells(75, value).Text = XmlNodes2.ChildNodes(3).ChildNodes(2).ChildNodes(0).InnerText
                                            Case "MiscAdjust"
                                                ' The four children fill rows 77 to 80 in order.
                                                sprBalanceSheet_Sheet1.Cells(77, value).Text = XmlNodes2.ChildNodes(0).InnerText
                                                sprBalanceSheet_Sheet1.Cells(78, value).Text = XmlNodes2.ChildNodes(1).InnerText
                                                sprBalanceSheet_Sheet1.Cells(79, value).Text = XmlNodes2.ChildNodes(2).InnerText
                                                sprBalanceSheet_Sheet1.Cells(80, value).Text = XmlNodes2.ChildNodes(3).InnerText
                                            Case "TotFundApply"
                                                ' The total is copied as given in the XML; this
                                                ' routine does not recompute it from the rows above.
                                                sprBalanceSheet_Sheet1.Cells(81, value).Text = XmlNodes2.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' This element's own children fill rows 83 to 86 by position, without
                        ' checking their names or whether they exist.
                        Case "NoBooksOfAccBS"
                            sprBalanceSheet_Sheet1.Cells(83, value).Text = XmlNodes1.ChildNodes(0).InnerText
                            sprBalanceSheet_Sheet1.Cells(84, value).Text = XmlNodes1.ChildNodes(1).InnerText
                            sprBalanceSheet_Sheet1.Cells(85, value).Text = XmlNodes1.ChildNodes(2).InnerText
                            sprBalanceSheet_Sheet1.Cells(86, value).Text = XmlNodes1.ChildNodes(3).InnerText

                    End Select
                End If
            Next
        End If
    End Sub


End Class
