' Loads two sections of an imported XML document into this form's controls. The first method fills
' audit fields, audit-detail rows and business-activity rows. The second fills fixed rows of one
' balance-sheet grid column. Each method finds its section with the XPath "//" plus prefix plus
' root name through the caller's namespace manager, walks the child elements, strips the prefix
' from each name and dispatches on the bare name. Values below that level are read by child
' position, not by name, so the XML must keep the expected element order. The methods share no
' state and can run in any order.
Imports System.Xml
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the general section. Flags and single values go into combo boxes, text boxes and
    ''' masked boxes. Each AuditDetails element adds one row to the audit grid. NatureOfBusiness
    ''' elements fill the business-activity grid at the row matching their position among the
    ''' NatOfBus children.
    ''' </summary>
    Private Sub ImportPartA_GEN2(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' With Resume Next, a failing statement is skipped and execution continues on the next
        ' line. A missing child node, a null reference or an unparsable date leaves that one
        ' control unchanged while the rest of the import still runs.
        On Error Resume Next
        Dim i As Int32, j As Int32
        ' Next free row in the audit grid. It grows only when an AuditDetails element is written,
        ' so other AuditInfo children do not leave gaps.
        Dim intRow As Int32 = 0

        Dim objnodeParent As Xml.XmlNode

        ' The prefix is joined straight onto the root name. For example, prefix "ns:" and root "X"
        ' give "//ns:X", which searches the whole document and takes the first match.
        objnodeParent = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' A document without this section is not an error; the form simply keeps its current
        ' values.
        If objnodeParent Is Nothing Then Exit Sub

        If objnodeParent.HasChildNodes = True Then
            Dim xNode As Xml.XmlNode
            For i = 0 To objnodeParent.ChildNodes.Count - 1

                xNode = objnodeParent.ChildNodes(i)
                If xNode Is Nothing Then Continue For

                ' Replace removes every occurrence of the prefix, not just a leading one. With an
                ' empty prefix the name is used unchanged.
                Select Case xNode.Name.Replace(strVar, "")

                    Case "AuditInfo"

                        If xNode.HasChildNodes = True Then
                            Dim xNodeList As Xml.XmlNode

                            For j = 0 To xNode.ChildNodes.Count - 1
                                xNodeList = xNode.ChildNodes(j)
                                If xNodeList Is Nothing Then Continue For

                                Select Case xNodeList.Name.Replace(strVar, "")

                                    ' Only the exact text "Y" maps to Yes. Any other value,
                                    ' including an empty element or lowercase "y", sets No.
                                    Case "LiableSec44AAflg"
                                        If xNodeList.InnerText = "Y" Then
                                            cboSec44AAYesNo.Text = "Yes"
                                        Else
                                            cboSec44AAYesNo.Text = "No"
                                        End If

                                    Case "LiableSec44ABflg"
                                        If xNodeList.InnerText = "Y" Then
                                            cboSec44ABabYesNo.Text = "Yes"
                                        Else
                                            cboSec44ABabYesNo.Text = "No"
                                        End If

                                    Case "AuditAccountantFlg"
                                        If xNodeList.InnerText = "Y" Then
                                            cboAccountant.Text = "Yes"
                                        Else
                                            cboAccountant.Text = "No"
                                        End If

                                    ' CDate parses the text using the current culture's rules, and
                                    ' Format rewrites it as day/month/year for the masked box.
                                    ' Text that cannot be parsed raises an error that is skipped,
                                    ' so the box keeps its old content.
                                    Case "AuditReportFurnishDate"
                                        mskFurnishingDate.Text = Format(CDate(CStr(xNodeList.InnerText)), "dd/MM/yyyy")

                                    Case "AuditorName"
                                        txtAuditorName.Text = xNodeList.InnerText

                                    Case "AuditorMemNo"
                                        txtAuditorMembershipNo.Text = xNodeList.InnerText

                                    Case "AudFrmName"
                                        txtAuditorNameProprietorshipFirm.Text = xNodeList.InnerText

                                    Case "AudFrmPAN"
                                        mskAuditorPAN.Text = xNodeList.InnerText

                                    Case "AuditDate"
                                        mskDateofAuditReport1.Text = Format(CDate(CStr(xNodeList.InnerText)), "dd/MM/yyyy")

                                    ' Child 0 supplies the first column and child 1 a date shown
                                    ' as day/month/year.
                                    Case "AuditDetails"
                                        ' Adds a row whenever the write would land on the last
                                        ' existing row, so one spare empty row is always left at
                                        ' the bottom. With RowCount 3, rows 0 and 1 are written
                                        ' without growth; at intRow 2 the grid grows to 4 rows.
                                        If intRow >= sprAuditSec_Sheet1.RowCount - 1 Then sprAuditSec_Sheet1.RowCount += 1
                                        sprAuditSec_Sheet1.Cells(intRow, 0).Text = xNodeList.ChildNodes(0).InnerText
                                        sprAuditSec_Sheet1.Cells(intRow, 1).Text = Format(CDate(CStr(xNodeList.ChildNodes(1).InnerText)), "dd/MM/yyyy")
                                        ' After the first row is written the grid is non-empty, so
                                        ' the combo is set to Yes. Nothing here ever sets it back
                                        ' to No; an import without AuditDetails leaves it as it
                                        ' was.
                                        If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                                            cbo92E.Text = "Yes"
                                        End If
                                        intRow += 1
                                End Select
                            Next
                        End If

                    ' Rows are addressed by the child's position j2, not by a separate counter. A
                    ' non-matching child therefore leaves its row blank, and the NatureOfBusiness
                    ' entries keep their document positions.
                    Case "NatOfBus"

                        If xNode.HasChildNodes = True Then
                            ' The grid is only resized when more than five children arrive, so it
                            ' is never shrunk here. With eight children RowCount becomes 8. With
                            ' three, the existing row count stays and any rows beyond the third
                            ' keep their earlier contents.
                            If xNode.ChildNodes.Count > 5 Then
                                sprBusinessActivity_Sheet1.RowCount = xNode.ChildNodes.Count
                            End If
                            Dim j2 As Int32
                            For j2 = 0 To xNode.ChildNodes.Count - 1
                                Dim xNodeList As Xml.XmlNode

                                If xNode.ChildNodes(j2) IsNot Nothing Then
                                    xNodeList = xNode.ChildNodes(j2)

                                    Select Case xNodeList.Name.Replace(strVar, "")

                                        ' Column 0 comes from the first child directly. Column 1
                                        ' comes from the first grandchild under the second child,
                                        ' one level deeper.
                                        Case "NatureOfBusiness"
                                            sprBusinessActivity_Sheet1.Cells(j2, 0).Text = xNodeList.ChildNodes(0).InnerText
                                            sprBusinessActivity_Sheet1.Cells(j2, 1).Text = xNodeList.ChildNodes(1).ChildNodes(0).InnerText
                                            ' An index past the end of ChildNodes returns Nothing
                                            ' rather than throwing, so an element with only two
                                            ' children skips the third column. Unlike columns 0
                                            ' and 1, this column is guarded explicitly.
                                            If Not xNodeList.ChildNodes(2) Is Nothing Then
                                                sprBusinessActivity_Sheet1.Cells(j2, 2).Text = xNodeList.ChildNodes(2).InnerText
                                            End If

                                    End Select

                                End If
                            Next j2
                        End If
                End Select
            Next
        End If

    End Sub

    ''' <summary>
    ''' Reads the balance-sheet section into column intCol of the balance-sheet grid. Each known
    ''' element writes its nested values into hard-coded rows. Rows missing from the sequence (for
    ''' example 2, 9, 10 and 12) are never written and keep whatever they held.
    ''' </summary>
    Private Sub ImportPARTA_BS(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' All values land in column 6; only the row differs between fields.
        Dim i As Int32, j As Int32, intCol As Int32 = 6

        Dim objnodeParent As Xml.XmlNode

        ' Built the same way as in the general-section import; a missing section leaves the grid
        ' unchanged.
        objnodeParent = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If objnodeParent Is Nothing Then Exit Sub

        If objnodeParent.HasChildNodes = True Then
            Dim xNode As Xml.XmlNode
            For i = 0 To objnodeParent.ChildNodes.Count - 1

                xNode = objnodeParent.ChildNodes(i)
                If xNode Is Nothing Then Continue For

                Select Case xNode.Name.Replace(strVar, "")

                    ' Sources of funds: PropFund, LoanFunds, DeferredTax and TotFundSrc fill rows
                    ' 1 to 23.
                    Case "FundSrc"
                        If xNode.HasChildNodes = True Then
                            Dim xNodeList As Xml.XmlNode
                            For j = 0 To xNode.ChildNodes.Count - 1
                                xNodeList = xNode.ChildNodes(j)
                                If xNodeList Is Nothing Then Continue For
                                Select Case xNodeList.Name.Replace(strVar, "")
                                    ' Child 0 fills row 1, the five grandchildren under child 1
                                    ' fill rows 3 to 7, and child 2 fills row 8. Because these are
                                    ' positional reads, a reordered or shortened element shifts
                                    ' values into the wrong rows or skips them through the error
                                    ' handler.
                                    Case "PropFund"
                                        sprBalanceSheet_Sheet1.Cells(1, intCol).Text = xNodeList.ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(3, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(4, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(5, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(6, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(3).InnerText
                                        sprBalanceSheet_Sheet1.Cells(7, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(4).InnerText
                                        sprBalanceSheet_Sheet1.Cells(8, intCol).Text = xNodeList.ChildNodes(2).InnerText
                                    Case "LoanFunds"
                                        ' Two levels of nesting. Rows 11 to 16 come from the first
                                        ' child, rows 18 to 20 from the second, and row 21 from
                                        ' the first grandchild of the third.
                                        sprBalanceSheet_Sheet1.Cells(11, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(13, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(1).ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(14, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(1).ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(15, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(1).ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(16, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(18, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(19, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(20, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(21, intCol).Text = xNodeList.ChildNodes(2).ChildNodes(0).InnerText
                                    Case "DeferredTax"
                                        ' Leaf elements take their whole InnerText. Any nested
                                        ' markup would be concatenated into one string.
                                        sprBalanceSheet_Sheet1.Cells(22, intCol).Text = xNodeList.InnerText
                                    Case "TotFundSrc"
                                        sprBalanceSheet_Sheet1.Cells(23, intCol).Text = xNodeList.InnerText
                                End Select
                            Next j
                        End If
                    ' Applications of funds fill rows 25 to 81 using the same positional pattern
                    ' as the sources above.
                    Case "FundApply"
                        If xNode.HasChildNodes = True Then
                            Dim xNodeList As Xml.XmlNode
                            For j = 0 To xNode.ChildNodes.Count - 1
                                xNodeList = xNode.ChildNodes(j)
                                If xNodeList Is Nothing Then Continue For
                                Select Case xNodeList.Name.Replace(strVar, "")
                                    Case "FixedAsset"
                                        sprBalanceSheet_Sheet1.Cells(25, intCol).Text = xNodeList.ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(26, intCol).Text = xNodeList.ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(27, intCol).Text = xNodeList.ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(28, intCol).Text = xNodeList.ChildNodes(3).InnerText
                                        sprBalanceSheet_Sheet1.Cells(29, intCol).Text = xNodeList.ChildNodes(4).InnerText
                                    ' Rows 32 to 34 come from the first child's three
                                    ' grandchildren and rows 36 to 39 from the second child's
                                    ' four. Row 40 takes the third child directly.
                                    Case "Investments"
                                        sprBalanceSheet_Sheet1.Cells(32, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(33, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(34, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(36, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(37, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(38, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(39, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(3).InnerText
                                        sprBalanceSheet_Sheet1.Cells(40, intCol).Text = xNodeList.ChildNodes(2).InnerText
                                    ' The deepest mapping, up to three levels. Child 0 supplies
                                    ' rows 44 to 55, child 1 rows 57 to 60, child 2 row 61, and
                                    ' child 3 rows 64 to 75. Within child 0, its own child 0
                                    ' spreads across rows 44 to 48 and its child 2 across rows 51
                                    ' to 53.
                                    Case "CurrAssetLoanAdv"
                                        sprBalanceSheet_Sheet1.Cells(44, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(0).ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(45, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(0).ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(46, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(0).ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(47, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(0).ChildNodes(3).InnerText
                                        sprBalanceSheet_Sheet1.Cells(48, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(0).ChildNodes(4).InnerText
                                        sprBalanceSheet_Sheet1.Cells(49, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(51, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(2).ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(52, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(2).ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(53, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(2).ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(54, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(3).InnerText
                                        sprBalanceSheet_Sheet1.Cells(55, intCol).Text = xNodeList.ChildNodes(0).ChildNodes(4).InnerText
                                        sprBalanceSheet_Sheet1.Cells(57, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(58, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(59, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(60, intCol).Text = xNodeList.ChildNodes(1).ChildNodes(3).InnerText
                                        sprBalanceSheet_Sheet1.Cells(61, intCol).Text = xNodeList.ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(64, intCol).Text = xNodeList.ChildNodes(3).ChildNodes(0).ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(65, intCol).Text = xNodeList.ChildNodes(3).ChildNodes(0).ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(66, intCol).Text = xNodeList.ChildNodes(3).ChildNodes(0).ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(67, intCol).Text = xNodeList.ChildNodes(3).ChildNodes(0).ChildNodes(3).InnerText
                                        sprBalanceSheet_Sheet1.Cells(68, intCol).Text = xNodeList.ChildNodes(3).ChildNodes(0).ChildNodes(4).InnerText
                                        sprBalanceSheet_Sheet1.Cells(70, intCol).Text = xNodeList.ChildNodes(3).ChildNodes(1).ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(71, intCol).Text = xNodeList.ChildNodes(3).ChildNodes(1).ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(72, intCol).Text = xNodeList.ChildNodes(3).ChildNodes(1).ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(73, intCol).Text = xNodeList.ChildNodes(3).ChildNodes(1).ChildNodes(3).InnerText
                                        sprBalanceSheet_Sheet1.Cells(74, intCol).Text = xNodeList.ChildNodes(3).ChildNodes(1).ChildNodes(4).InnerText
                                        sprBalanceSheet_Sheet1.Cells(75, intCol).Text = xNodeList.ChildNodes(3).ChildNodes(2).ChildNodes(0).InnerText
                                    ' Four direct children map one-to-one onto rows 77 to 80.
                                    Case "MiscAdjust"
                                        sprBalanceSheet_Sheet1.Cells(77, intCol).Text = xNodeList.ChildNodes(0).InnerText
                                        sprBalanceSheet_Sheet1.Cells(78, intCol).Text = xNodeList.ChildNodes(1).InnerText
                                        sprBalanceSheet_Sheet1.Cells(79, intCol).Text = xNodeList.ChildNodes(2).InnerText
                                        sprBalanceSheet_Sheet1.Cells(80, intCol).Text = xNodeList.ChildNodes(3).InnerText
                                    Case "TotFundApply"
                                        sprBalanceSheet_Sheet1.Cells(81, intCol).Text = xNodeList.InnerText
                                End Select
                            Next j
                        End If
                    ' Unlike the two branches above, this one reads children without a
                    ' HasChildNodes check. An empty element raises errors that are skipped,
                    ' leaving rows 83 to 86 unchanged.
                    Case "NoBooksOfAccBS"
                        sprBalanceSheet_Sheet1.Cells(83, intCol).Text = xNode.ChildNodes(0).InnerText
                        sprBalanceSheet_Sheet1.Cells(84, intCol).Text = xNode.ChildNodes(1).InnerText
                        sprBalanceSheet_Sheet1.Cells(85, intCol).Text = xNode.ChildNodes(2).InnerText
                        sprBalanceSheet_Sheet1.Cells(86, intCol).Text = xNode.ChildNodes(3).InnerText
                End Select
            Next
        End If

    End Sub


End Class
