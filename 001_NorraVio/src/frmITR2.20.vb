' Reads a saved XML return and copies its Chapter VI-A deduction figures into this form's text
' boxes and combo boxes. ImportScheduleVIA finds one root element by XPath, then walks its direct
' children. It dispatches on two known groups: the claimed amounts with their type selectors, and
' the allowable amounts. Each leaf is matched by its element name after strVar is removed, so
' child order in the file does not matter. A later duplicate overwrites an earlier one. The values
' are parsed with Val and written straight to controls, with no recalculation.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports Microsoft.mshtml

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is joined in front of RootNodeName to build the XPath, and it is removed from every
    ''' child name before matching. Any prefix in the resulting expression must be registered in
    ''' nsmgr, or SelectSingleNode throws. XmlDoc is only read here.
    ''' </summary>
    Private Sub ImportScheduleVIA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        Dim m As Integer = 0
        Dim elemList As Xml.XmlNode
        Dim subNode As Xml.XmlNode

        ' The leading "//" searches the whole document, and SelectSingleNode returns only the
        ' first match in document order. A second schedule element elsewhere is never read.
        elemList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' If the schedule is absent, the method returns and every control keeps whatever value it
        ' already had; nothing is cleared.
        If IsNothing(elemList) = True Then Exit Sub
        If elemList.HasChildNodes Then
            Dim i As Short
            Dim tmpStr As String
            ' ChildNodes also holds whitespace, comment and text nodes, whose names such as
            ' "#text" match no Case, so they fall through and are ignored.
            For k = 0 To elemList.ChildNodes.Count - 1
                subNode = elemList.ChildNodes(k)
                If IsNothing(subNode) = False Then
                    ' Replace removes every occurrence of strVar anywhere in the name, not just a
                    ' leading one. Any other prefix left on the name makes it match no Case.
                    Select Case subNode.Name.Replace(strVar, "")
                        ' Claimed figures: amounts go to the "Amt" text boxes and type codes go to
                        ' combo boxes.
                        Case "UsrDeductUndChapVIA"
                            If subNode.HasChildNodes Then
                                For j = 0 To subNode.ChildNodes.Count - 1
                                    tmpStr = subNode.ChildNodes(j).Name.Replace(strVar, "")
                                    Select Case tmpStr
                                        Case "Section80C"
                                            ' Val reads the longest numeric prefix and yields 0
                                            ' for non-numeric text. For example, "150000" gives
                                            ' 150000, "1500.50" is shown as "1500.5", and "12abc"
                                            ' gives 12. The resulting Double is implicitly
                                            ' converted to the Text string.
                                            txt80CAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80CCC"
                                            txt80CCCAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80CCDEmployeeOrSE"
                                            txt80CCD1EmployeeAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80CCD1B"
                                            txt80CCD1BAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80CCDEmployer"
                                            txt80CCD2EmployerAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80DHealthInsPremium"
                                            ' Unlike the allowable group, the 80D entry here is a
                                            ' container. Its children are scanned one level deeper
                                            ' and split into three type/amount pairs: insurance
                                            ' premium, medical expenditure and preventive
                                            ' check-up.
                                            For l = 0 To subNode.ChildNodes(j).ChildNodes.Count - 1
                                                Select Case subNode.ChildNodes(j).ChildNodes(l).Name.Replace(strVar, "")
                                                    Case "HealthInsurancePremium"
                                                        ' The numeric code is used directly as the list
                                                        ' position. Val's Double is converted to Integer
                                                        ' with banker's rounding, so "1.5" becomes 2. The
                                                        ' value must lie between -1 and the combo's item
                                                        ' count minus one, or the SelectedIndex setter
                                                        ' throws ArgumentOutOfRangeException. An empty
                                                        ' element gives 0, which selects the first item
                                                        ' rather than clearing the choice.
                                                        cbo80DHealthInsuranceType.SelectedIndex = Val(subNode.ChildNodes(j).ChildNodes(l).InnerText)
                                                    Case "Sec80DHealthInsurancePremiumUsr"
                                                        txt80DHealthInsuranceAmt.Text = Val(subNode.ChildNodes(j).ChildNodes(l).InnerText)
                                                    Case "MedicalExpenditure"
                                                        cbo80DMedicalExpenditureType.SelectedIndex = Val(subNode.ChildNodes(j).ChildNodes(l).InnerText)
                                                    Case "Sec80DMedicalExpenditureUsr"
                                                        txt80DMedicalExpenditureAmt.Text = Val(subNode.ChildNodes(j).ChildNodes(l).InnerText)
                                                    Case "PreventiveHealthCheckUp"
                                                        cbo80DPreventiveHealthCheckupType.SelectedIndex = Val(subNode.ChildNodes(j).ChildNodes(l).InnerText)
                                                    Case "Sec80DPreventiveHealthCheckUpUsr"
                                                        txt80DPreventiveHealthCheckupAmt.Text = Val(subNode.ChildNodes(j).ChildNodes(l).InnerText)
                                                End Select
                                            Next l
                                        ' The 80DD, 80DDB and 80U type codes follow the same
                                        ' SelectedIndex rule as the 80D selectors. Each is read
                                        ' from its own element, separate from the matching amount
                                        ' element.
                                        Case "Section80DDUsrType"
                                            cbo80DDType.SelectedIndex = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80DD"
                                            txt80DDAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80DDBUsrType"
                                            cbo80DDBType.SelectedIndex = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80DDB"
                                            txt80DDBAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80E"
                                            txt80EAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80EE"
                                            txt80EEAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80G"
                                            txt80GAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80GG"
                                            txt80GGAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80GGA"
                                            txt80GGAAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80GGC"
                                            txt80GGCAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80UUsrType"
                                            cbo80UType.SelectedIndex = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80U"
                                            txt80UAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80RRB"
                                            txt80RRBAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80QQB"
                                            txt80QQBAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80CCG"
                                            txt80CCGAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80TTA"
                                            txt80TTAAmt.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "TotalChapVIADeductions"
                                            ' The stored total is shown as read from the file. It
                                            ' is not checked against, or rebuilt from, the
                                            ' individual sections above.
                                            txtTotalDeduction.Text = Val(subNode.ChildNodes(j).InnerText)
                                    End Select
                                Next j
                            End If
                        ' Allowable figures: the same section names, and a matching "Allowable"
                        ' text box for each. There are no type elements in this group, so no combo
                        ' box is touched here.
                        Case "DeductUndChapVIA"
                            i = 0
                            If subNode.HasChildNodes Then
                                For j = 0 To subNode.ChildNodes.Count - 1
                                    tmpStr = subNode.ChildNodes(j).Name.Replace(strVar, "")
                                    Select Case tmpStr
                                        Case "Section80C"
                                            txt80CAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80CCC"
                                            txt80CCCAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80CCDEmployeeOrSE"
                                            txt80CCD1EmployeeAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80CCD1B"
                                            txt80CCD1BAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80CCDEmployer"
                                            txt80CCD2EmployerAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80D"
                                            ' Here 80D is a single flat value. An element with
                                            ' child nodes would still work, because InnerText
                                            ' joins the text of all descendants before Val parses
                                            ' it. For example, children "0" and "25000" become
                                            ' "025000", which is 25000.
                                            txt80DAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80DD"
                                            txt80DDAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80DDB"
                                            txt80DDBAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80E"
                                            txt80EAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80EE"
                                            txt80EEAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80G"
                                            txt80GAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80GG"
                                            txt80GGAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80GGA"
                                            txt80GGAAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80GGC"
                                            txt80GGCAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80U"
                                            txt80UAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80RRB"
                                            txt80RRBAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80QQB"
                                            txt80QQBAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80CCG"
                                            txt80CCGAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "Section80TTA"
                                            txt80TTAAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                        Case "TotalChapVIADeductions"
                                            ' As in the claimed group, the allowable total comes
                                            ' straight from the file. Names outside these cases,
                                            ' such as a type element placed in this group, are
                                            ' silently skipped.
                                            txtTotalDeductionAllowable.Text = Val(subNode.ChildNodes(j).InnerText)
                                    End Select
                                Next j
                            End If
                    End Select
                End If
            Next k
        End If

    End Sub

End Class
