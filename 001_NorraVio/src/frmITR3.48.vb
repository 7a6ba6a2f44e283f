' Imports for the partial frmITR3 form, whose shown method copies an imported XML return's audit
' and business-nature sections onto the form's controls. The method finds one section node by
' prefix plus root name and walks its direct children. It dispatches on each element's name with
' the prefix removed and writes values into combo boxes, text and masked boxes, a check box and
' two spread sheets. The caller must supply a namespace manager that resolves the prefix used in
' strVar.
Imports Microsoft.Office.Interop
Imports System.Xml
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Object
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports System.Windows.Forms.RadioButton
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the element prefix, prepended to RootNodeName in the XPath and stripped from child
    ''' names before matching, so Case labels are written without it.
    ''' </summary>
    Private Sub ImportPartA_GEN2(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any failing statement, such as an unparsable date or a missing child node, is skipped
        ' and the import carries on with the next statement, leaving that control unchanged.
        On Error Resume Next
        ' k counts AuditDetails entries written so far and picks the sprAuditSec row for each one.
        Dim k As Integer = 0
        Dim objFirstNode As System.Xml.XmlNode
        ' The XPath "//" searches the whole document, so the first matching section anywhere is
        ' used; if none matches, nothing on the form changes.
        objFirstNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If objFirstNode Is Nothing Then Return
        If objFirstNode.HasChildNodes = True Then
            Dim objChildNode As XmlNode
            For i = 0 To objFirstNode.ChildNodes.Count - 1
                objChildNode = objFirstNode.ChildNodes(i)
                If Not objChildNode Is Nothing Then
                    ' Names without the prefix still match, because Replace with a missing prefix
                    ' leaves them as they are.
                    Select Case objChildNode.Name.Replace(strVar, "")
                        Case "AuditInfo"
                            If objChildNode.HasChildNodes = True Then
                                Dim objChild1Node As XmlNode
                                For j = 0 To objChildNode.ChildNodes.Count - 1
                                    objChild1Node = objChildNode.ChildNodes(j)
                                    If Not objChild1Node Is Nothing Then
                                        Select Case objChild1Node.Name.Replace(strVar, "")
                                            Case "LiableSec44AAflg"
                                                ' Only the exact text "Y" gives "Yes"; any other
                                                ' text, including an empty one, gives "No". The next
                                                ' two flags follow the same rule.
                                                If objChild1Node.InnerText = "Y" Then
                                                    cboSec44AAYesNo.Text = "Yes"
                                                Else : cboSec44AAYesNo.Text = "No"
                                                End If
                                            Case "LiableSec44ABflg"
                                                If objChild1Node.InnerText = "Y" Then
                                                    cboSec44ABabYesNo.Text = "Yes"
                                                Else : cboSec44ABabYesNo.Text = "No"
                                                End If
                                            Case "AuditAccountantFlg"
                                                If objChild1Node.InnerText = "Y" Then
                                                    cboAccountant.Text = "Yes"
                                                Else : cboAccountant.Text = "No"
                                                End If
                                            Case "AuditReportFurnishDate"
                                                ' CDate parses the XML text using the current
                                                ' culture, and Format then writes it as
                                                ' day/month/year for the masked box.
                                                mskFurnishingDate.Text = Format(CDate(objChild1Node.InnerText), "dd/MM/yyyy")
                                            Case "AuditorName"
                                                txtAuditorName.Text = objChild1Node.InnerText
                                            Case "AuditorMemNo"
                                                txtAuditorMembershipNo.Text = objChild1Node.InnerText
                                            Case "AudFrmName"
                                                txtAuditorNameProprietorshipFirm.Text = objChild1Node.InnerText
                                            Case "AudFrmRegNo"
                                                txtAuditFirmRegNo.Text = objChild1Node.InnerText
                                            Case "AudFrmPAN"
                                                mskAuditorPAN.Text = objChild1Node.InnerText
                                            Case "AuditDate"
                                                mskDateofAuditReport1.Text = Format(CDate(objChild1Node.InnerText), "dd/MM/yyyy")
                                            Case "LiableSec92Eflg"
                                                ' Same "Y" rule as the combo flags, applied to the
                                                ' check box.
                                                chk92E.Checked = IIf(objChild1Node.InnerText = "Y", True, False)
                                            Case "AuditDetails92E"
                                                ' Only the first child of AuditDetails92E is read,
                                                ' as its date.
                                                msk92E.Text = Format(CDate(objChild1Node.ChildNodes(0).InnerText), "dd/MM/yyyy")
                                            Case "AuditDetails"
                                                ' The sheet is grown one row before writing, so a
                                                ' spare row stays free: with 3 rows, k=0 and k=1
                                                ' write directly, while at k=2 (2 >= 2) RowCount
                                                ' becomes 4.
                                                If k >= (sprAuditSec_Sheet1.RowCount - 1) Then
                                                    sprAuditSec_Sheet1.RowCount += 1
                                                End If
                                                sprAuditSec_Sheet1.Cells(k, 0).Text = objChild1Node.ChildNodes(0).InnerText 'Order No.
                                                sprAuditSec_Sheet1.Cells(k, 1).Text = Format(CDate(objChild1Node.ChildNodes(1).InnerText), "dd/MM/yyyy") 'Order Date
                                                ' After each written row the sheet has content, so
                                                ' the section-92E combo is set to "Yes" once any
                                                ' AuditDetails entry is written.
                                                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then
                                                    cbo92E.Text = "Yes"
                                                End If
                                                k = k + 1
                                        End Select
                                    End If
                                Next
                            End If
                        Case "NatOfBus"
                            If objChildNode.HasChildNodes = True Then
                                ' RowCount changes only when there are more than 5 children; with
                                ' 5 or fewer the sheet keeps its present row count.
                                If objChildNode.ChildNodes.Count > 5 Then sprBusinessActivity_Sheet1.RowCount = objChildNode.ChildNodes.Count
                                For j = 0 To objChildNode.ChildNodes.Count - 1
                                    If Not objChildNode.ChildNodes(j) Is Nothing Then
                                        Select Case objChildNode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "NatureOfBusiness"
                                                ' The row used is the child's position j, so a child
                                                ' with another name leaves its row untouched.
                                                sprBusinessActivity_Sheet1.Cells(j, 0).Text = objChildNode.ChildNodes(j).ChildNodes(0).InnerText
                                                ' Columns 1 and 2 are filled only when the second
                                                ' and third children exist; column 0 always takes
                                                ' the first child.
                                                If Not objChildNode.ChildNodes(j).ChildNodes(1) Is Nothing Then sprBusinessActivity_Sheet1.Cells(j, 1).Text = objChildNode.ChildNodes(j).ChildNodes(1).InnerText
                                                If Not objChildNode.ChildNodes(j).ChildNodes(2) Is Nothing Then sprBusinessActivity_Sheet1.Cells(j, 2).Text = objChildNode.ChildNodes(j).ChildNodes(2).InnerText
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
