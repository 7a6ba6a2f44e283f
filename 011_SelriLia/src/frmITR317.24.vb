' Two import routines copy values from a parsed XML return document into this form's controls and
' spreadsheet grids. Each one finds its section with the XPath "//" & strVar & RootNodeName,
' resolved through nsmgr. It then walks the section's children and dispatches on each element name
' after strVar has been removed from it. ImportPartA_GEN2 fills the audit fields and two grids,
' and ImportPARTA_BS writes balance-sheet values into fixed rows of one grid column. Both run
' under On Error Resume Next, so a missing child or an unparsable date skips only the failing
' statement, and the caller must pass the same strVar that appears in the element names.
Imports System.Xml
Imports System.Xml.XPath
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the audit section and the nature-of-business list into the form. Audit flags and dates
    ''' go to individual controls, each repeated AuditDetails element becomes one row of
    ''' sprAuditSec, and NatureOfBusiness entries become rows of sprBusinessActivity.
    ''' </summary>
    Private Sub ImportPartA_GEN2(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' An exception, such as reading InnerText from a child that is Nothing or a CDate that
        ' cannot parse, skips that one statement and execution goes on with the next. The result
        ' is that a partly malformed section still fills every field that can be read.
        On Error Resume Next
        ' Row index in sprAuditSec for the next AuditDetails element; it advances only when such
        ' an element is processed.
        Dim c As Integer = 0
        ' The "//" axis returns the first matching element anywhere in the document. If none is
        ' found, the method leaves every control unchanged.
        Dim oParentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If oParentNode Is Nothing Then
            Exit Sub
        Else
            If oParentNode.HasChildNodes Then
                Dim oNode As XmlNode
                For i = 0 To oParentNode.ChildNodes.Count - 1
                    oNode = oParentNode.ChildNodes.Item(i)
                    If Not oNode Is Nothing Then
                        ' Replace removes every occurrence of strVar from the name, not only a
                        ' leading one. An element written without the prefix therefore still
                        ' matches on its bare name.
                        Select Case oNode.Name.Replace(strVar, "")
                            Case "AuditInfo"
                                If oNode.HasChildNodes Then
                                    Dim oNodeAudit As XmlNode
                                    For ii = 0 To oNode.ChildNodes.Count - 1
                                        oNodeAudit = oNode.ChildNodes.Item(ii)
                                        If Not oNodeAudit Is Nothing Then
                                            Select Case oNodeAudit.Name.Replace(strVar, "")
                                                Case "LiableSec44AAflg"
                                                    ' Only the exact text "Y" gives "Yes"; any other
                                                    ' value, including an empty element, sets "No".
                                                    If oNodeAudit.InnerText = "Y" Then
                                                        cboSec44AAYesNo.Text = "Yes"
                                                    Else
                                                        cboSec44AAYesNo.Text = "No"
                                                    End If
                                                Case "LiableSec44ABflg"
                                                    If oNodeAudit.InnerText = "Y" Then
                                                        cboSec44ABabYesNo.Text = "Yes"
                                                    Else
                                                        cboSec44ABabYesNo.Text = "No"
                                                    End If
                                                Case "AuditAccountantFlg"
                                                    If oNodeAudit.InnerText = "Y" Then
                                                        cboAccountant.Text = "Yes"
                                                    Else
                                                        cboAccountant.Text = "No"
                                                    End If
                                                Case "AuditReportFurnishDate"
                                                    ' CDate parses the element text according to the
                                                    ' current culture, and Format rewrites it as
                                                    ' day/month/year for the masked box. If parsing
                                                    ' fails, the assignment is skipped and the box keeps
                                                    ' its earlier text.
                                                    mskFurnishingDate.Text = Format(CDate(oNodeAudit.InnerText), "dd/MM/yyyy")
                                                Case "AuditorName"
                                                    txtAuditorName.Text = oNodeAudit.InnerText
                                                Case "AuditorMemNo"
                                                    txtAuditorMembershipNo.Text = oNodeAudit.InnerText
                                                Case "AudFrmName"
                                                    txtAuditorNameProprietorshipFirm.Text = oNodeAudit.InnerText
                                                Case "AudFrmRegNo"
                                                    txtAuditFirmRegNo.Text = oNodeAudit.InnerText
                                                Case "AudFrmPAN"
                                                    mskAuditorPAN.Text = oNodeAudit.InnerText
                                                Case "AuditDate"
                                                    mskDateofAuditReport1.Text = Format(CDate(oNodeAudit.InnerText), "dd/MM/yyyy")
                                                Case "LiableSec92Eflg"
                                                    ' Same rule as the combo flags: the box is checked
                                                    ' only for "Y".
                                                    chk92E.Checked = If(oNodeAudit.InnerText = "Y", True, False)
                                                Case "AuditDetails92E"
                                                    ' Only the first child of AuditDetails92E is read,
                                                    ' and it is treated as a date.
                                                    msk92E.Text = Format(CDate(oNodeAudit.ChildNodes(0).InnerText), "dd/MM/yyyy")
                                                Case "AuditDetails"
                                                    ' The grid grows by one row whenever c reaches its
                                                    ' last row, so an empty row always follows the one
                                                    ' being written. For example, with RowCount 3 and c
                                                    ' = 2, 2 >= 2 raises RowCount to 4, and row 2 is
                                                    ' filled while row 3 stays blank.
                                                    If c >= sprAuditSec_Sheet1.RowCount - 1 Then sprAuditSec_Sheet1.RowCount += 1
                                                    ' Positional mapping: the first child goes to column
                                                    ' 0 as text, and the second child is parsed as a
                                                    ' date and goes to column 1.
                                                    sprAuditSec_Sheet1.Cells(c, 0).Text = oNodeAudit.ChildNodes(0).InnerText
                                                    sprAuditSec_Sheet1.Cells(c, 1).Text = Format(CDate(oNodeAudit.ChildNodes(1).InnerText), "dd/MM/yyyy")
                                                    ' Once any grid row holds data the combo is set to
                                                    ' "Yes". Nothing in this method sets it back to
                                                    ' "No".
                                                    If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                                                        cbo92E.Text = "Yes"
                                                    End If
                                                    c = c + 1
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "NatOfBus"
                                If oNode.HasChildNodes Then
                                    ' The grid is resized only for more than five children, and
                                    ' then to exactly the child count. With five or fewer children
                                    ' the existing row count is kept, and the grid is never shrunk
                                    ' here.
                                    If oNode.ChildNodes.Count > 5 Then
                                        sprBusinessActivity_Sheet1.RowCount = oNode.ChildNodes.Count
                                    End If
                                    ' The grid row is the child's position ir, so a child that is
                                    ' not NatureOfBusiness leaves its row unwritten instead of
                                    ' closing the gap.
                                    For ir As Integer = 0 To oNode.ChildNodes.Count - 1
                                        If Not oNode.ChildNodes.Item(ir) Is Nothing Then
                                            Select Case oNode.ChildNodes.Item(ir).Name.Replace(strVar, "")
                                                Case "NatureOfBusiness"
                                                    ' The first child is read without a check.
                                                    ' XmlNodeList indexing returns Nothing past the end,
                                                    ' so the checks below let the second and third
                                                    ' children be optional.
                                                    sprBusinessActivity_Sheet1.Cells(ir, 0).Text = oNode.ChildNodes.Item(ir).ChildNodes(0).InnerText
                                                    If Not oNode.ChildNodes.Item(ir).ChildNodes(1) Is Nothing Then
                                                        sprBusinessActivity_Sheet1.Cells(ir, 1).Text = oNode.ChildNodes.Item(ir).ChildNodes(1).InnerText
                                                    End If
                                                    If Not oNode.ChildNodes.Item(ir).ChildNodes(2) Is Nothing Then
                                                        sprBusinessActivity_Sheet1.Cells(ir, 2).Text = oNode.ChildNodes.Item(ir).ChildNodes(2).InnerText
                                                    End If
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


    ''' <summary>
    ''' Copies the balance sheet into a single column of sprBalanceSheet. Each known element, and
    ''' each of its nested children, is mapped by position to a fixed row.
    ''' </summary>
    Private Sub ImportPARTA_BS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' As in the audit import, a missing child throws when InnerText is read, and only that one
        ' cell is skipped. The remaining cells still fill.
        On Error Resume Next
        ' The column index used for every write in this method; changing it moves all imported
        ' values together.
        Dim i As Integer = 6
        ' Finds the section the same way as the audit import and exits with the grid untouched
        ' when it is absent.
        Dim oParentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If oParentNode Is Nothing Then
            Exit Sub
        Else
            If oParentNode.HasChildNodes Then
                Dim oNodeBS As XmlNode
                For j = 0 To oParentNode.ChildNodes.Count - 1
                    oNodeBS = oParentNode.ChildNodes.Item(j)
                    If Not oNodeBS Is Nothing Then
                        ' Element names are compared with strVar removed, but children inside each
                        ' section are read by index, not name. The XML child order must therefore
                        ' match the row layout below.
                        Select Case oNodeBS.Name.Replace(strVar, "")
                            Case "FundSrc"
                                If oNodeBS.HasChildNodes Then
                                    For k As Integer = 0 To oNodeBS.ChildNodes.Count - 1
                                        Dim oNodeFundSrc As XmlNode = oNodeBS.ChildNodes.Item(k)
                                        If Not oNodeFundSrc Is Nothing Then
                                            Select Case oNodeFundSrc.Name.Replace(strVar, "")
                                                Case "PropFund"
                                                    ' The first child goes to row 1, the five children
                                                    ' of the second child go to rows 3 to 7, and the
                                                    ' third child goes to row 8. Rows 2, 9 and 10 are
                                                    ' not written by this import.
                                                    sprBalanceSheet_Sheet1.Cells(1, i).Text = oNodeFundSrc.ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(3, i).Text = oNodeFundSrc.ChildNodes(1).ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(4, i).Text = oNodeFundSrc.ChildNodes(1).ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(5, i).Text = oNodeFundSrc.ChildNodes(1).ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(6, i).Text = oNodeFundSrc.ChildNodes(1).ChildNodes(3).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(7, i).Text = oNodeFundSrc.ChildNodes(1).ChildNodes(4).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(8, i).Text = oNodeFundSrc.ChildNodes(2).InnerText
                                                Case "LoanFunds"
                                                    ' The first child's group maps to row 11, rows 13 to
                                                    ' 15 from its nested triple, and row 16. The second
                                                    ' child's three children map to rows 18 to 20, and
                                                    ' the third child's first child maps to row 21.
                                                    sprBalanceSheet_Sheet1.Cells(11, i).Text = oNodeFundSrc.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(13, i).Text = oNodeFundSrc.ChildNodes(0).ChildNodes(1).ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(14, i).Text = oNodeFundSrc.ChildNodes(0).ChildNodes(1).ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(15, i).Text = oNodeFundSrc.ChildNodes(0).ChildNodes(1).ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(16, i).Text = oNodeFundSrc.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(18, i).Text = oNodeFundSrc.ChildNodes(1).ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(19, i).Text = oNodeFundSrc.ChildNodes(1).ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(20, i).Text = oNodeFundSrc.ChildNodes(1).ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(21, i).Text = oNodeFundSrc.ChildNodes(2).ChildNodes(0).InnerText
                                                Case "DeferredTax"
                                                    ' InnerText of the whole element is used. If it had
                                                    ' child elements, their text would be concatenated
                                                    ' into the one cell.
                                                    sprBalanceSheet_Sheet1.Cells(22, i).Text = oNodeFundSrc.InnerText
                                                Case "TotFundSrc"
                                                    ' The total is copied as given and is not checked
                                                    ' against the rows above.
                                                    sprBalanceSheet_Sheet1.Cells(23, i).Text = oNodeFundSrc.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "FundApply"
                                If oNodeBS.HasChildNodes Then
                                    For k As Integer = 0 To oNodeBS.ChildNodes.Count - 1
                                        Dim oNodeFundApply As XmlNode = oNodeBS.ChildNodes.Item(k)
                                        If Not oNodeFundApply Is Nothing Then
                                            Select Case oNodeFundApply.Name.Replace(strVar, "")
                                                Case "FixedAsset"
                                                    ' The five direct children of FixedAsset fill rows
                                                    ' 25 to 29 in order.
                                                    sprBalanceSheet_Sheet1.Cells(25, i).Text = oNodeFundApply.ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(26, i).Text = oNodeFundApply.ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(27, i).Text = oNodeFundApply.ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(28, i).Text = oNodeFundApply.ChildNodes(3).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(29, i).Text = oNodeFundApply.ChildNodes(4).InnerText
                                                Case "Investments"
                                                    ' The first child's three children fill rows 32 to
                                                    ' 34, the second child's four fill rows 36 to 39,
                                                    ' and the third child fills row 40. Row 35 is not
                                                    ' written.
                                                    sprBalanceSheet_Sheet1.Cells(32, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(33, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(34, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(36, i).Text = oNodeFundApply.ChildNodes(1).ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(37, i).Text = oNodeFundApply.ChildNodes(1).ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(38, i).Text = oNodeFundApply.ChildNodes(1).ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(39, i).Text = oNodeFundApply.ChildNodes(1).ChildNodes(3).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(40, i).Text = oNodeFundApply.ChildNodes(2).InnerText
                                                Case "CurrAssetLoanAdv"
                                                    ' Three levels deep: the first child of the first
                                                    ' child supplies rows 44 to 48, and its siblings
                                                    ' supply rows 49, 51 to 53, 54 and 55. A missing
                                                    ' element at any level skips only the cells below
                                                    ' it.
                                                    sprBalanceSheet_Sheet1.Cells(44, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(0).ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(45, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(0).ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(46, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(0).ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(47, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(0).ChildNodes(3).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(48, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(0).ChildNodes(4).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(49, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(51, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(2).ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(52, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(2).ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(53, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(2).ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(54, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(3).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(55, i).Text = oNodeFundApply.ChildNodes(0).ChildNodes(4).InnerText
                                                    ' The second and third children of CurrAssetLoanAdv
                                                    ' fill rows 57 to 60 and row 61.
                                                    sprBalanceSheet_Sheet1.Cells(57, i).Text = oNodeFundApply.ChildNodes(1).ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(58, i).Text = oNodeFundApply.ChildNodes(1).ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(59, i).Text = oNodeFundApply.ChildNodes(1).ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(60, i).Text = oNodeFundApply.ChildNodes(1).ChildNodes(3).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(61, i).Text = oNodeFundApply.ChildNodes(2).InnerText
                                                    ' The fourth child holds three groups: five values
                                                    ' for rows 64 to 68, one for row 70 plus three for
                                                    ' rows 72 to 74, and one for row 75. Rows 69 and 71
                                                    ' are not written.
                                                    sprBalanceSheet_Sheet1.Cells(64, i).Text = oNodeFundApply.ChildNodes(3).ChildNodes(0).ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(65, i).Text = oNodeFundApply.ChildNodes(3).ChildNodes(0).ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(66, i).Text = oNodeFundApply.ChildNodes(3).ChildNodes(0).ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(67, i).Text = oNodeFundApply.ChildNodes(3).ChildNodes(0).ChildNodes(3).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(68, i).Text = oNodeFundApply.ChildNodes(3).ChildNodes(0).ChildNodes(4).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(70, i).Text = oNodeFundApply.ChildNodes(3).ChildNodes(1).ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(72, i).Text = oNodeFundApply.ChildNodes(3).ChildNodes(1).ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(73, i).Text = oNodeFundApply.ChildNodes(3).ChildNodes(1).ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(74, i).Text = oNodeFundApply.ChildNodes(3).ChildNodes(1).ChildNodes(3).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(75, i).Text = oNodeFundApply.ChildNodes(3).ChildNodes(2).ChildNodes(0).InnerText
                                                Case "MiscAdjust"
                                                    ' The four children of MiscAdjust fill rows 77 to 80
                                                    ' in order.
                                                    sprBalanceSheet_Sheet1.Cells(77, i).Text = oNodeFundApply.ChildNodes(0).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(78, i).Text = oNodeFundApply.ChildNodes(1).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(79, i).Text = oNodeFundApply.ChildNodes(2).InnerText
                                                    sprBalanceSheet_Sheet1.Cells(80, i).Text = oNodeFundApply.ChildNodes(3).InnerText
                                                Case "TotFundApply"
                                                    ' Row 81 receives the total as given, with no
                                                    ' recomputation from the rows above.
                                                    sprBalanceSheet_Sheet1.Cells(81, i).Text = oNodeFundApply.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                            ' The children sit directly under the section here, so rows 83 to 86
                            ' come from the first four children. This branch has no HasChildNodes
                            ' check, so an empty element fails on each line and those cells are
                            ' skipped.
                            Case "NoBooksOfAccBS"
                                sprBalanceSheet_Sheet1.Cells(83, i).Text = oNodeBS.ChildNodes(0).InnerText
                                sprBalanceSheet_Sheet1.Cells(84, i).Text = oNodeBS.ChildNodes(1).InnerText
                                sprBalanceSheet_Sheet1.Cells(85, i).Text = oNodeBS.ChildNodes(2).InnerText
                                sprBalanceSheet_Sheet1.Cells(86, i).Text = oNodeBS.ChildNodes(3).InnerText
                        End Select
                    End If
                Next
            End If
        End If
    End Sub

End Class
