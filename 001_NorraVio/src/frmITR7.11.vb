' Copies the voluntary-contribution schedule from a loaded XML return into this form's text boxes.
' The method finds the schedule element by XPath and walks its children by name. The Local,
' Foreign and AnonymousDonations groups each hold amount elements, and TotalContribution is read
' directly. Each recognised amount passes through Val before it lands in its text box, so the form
' always receives plain numbers. Elements the XML lacks leave their text boxes as they were,
' because nothing is cleared first.
Imports System.Xml

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the namespace prefix that element names carry, such as "ITRForm:". nsmgr must map
    ''' that prefix, or the XPath query cannot resolve it.
    ''' </summary>
    Private Sub ImportScheduleVC(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim xNode As XmlNode
        Dim xnodeL As XmlNode
        Dim xNodeName As String
        Dim xSubNode As XmlNode

        ' The leading "//" searches the whole document, and SelectSingleNode returns only the
        ' first match. A document without this schedule makes the import a no-op.
        xNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleVC", nsmgr)
        If xNode Is Nothing Then
            Exit Sub
        End If

        If xNode.HasChildNodes = True Then
            For i As Integer = 0 To xNode.ChildNodes.Count - 1
                xnodeL = xNode.ChildNodes(i)
                If xnodeL IsNot Nothing Then
                    ' Replace removes every occurrence of strVar, not just the prefix. With strVar
                    ' "ITRForm:", the name "ITRForm:Local" becomes "Local", so the Case labels
                    ' below can stay prefix-free.
                    xNodeName = xnodeL.Name.Replace(strVar, "")
                    Select Case xNodeName
                        Case "Local"
                            If xnodeL.HasChildNodes = True Then
                                For j As Integer = 0 To xnodeL.ChildNodes.Count - 1
                                    xSubNode = xnodeL.ChildNodes(j)
                                    If xSubNode IsNot Nothing Then
                                        xNodeName = xSubNode.Name.Replace(strVar, "")
                                        ' Names not listed here, including comments or text nodes
                                        ' such as "#text", match no Case and are skipped silently.
                                        Select Case xNodeName
                                            Case "CorpusFundDonation"
                                                ' Val parses only the leading numeric part and
                                                ' yields 0 for empty or non-numeric text. "12,500"
                                                ' becomes 12 and "" becomes "0". The resulting
                                                ' Double is implicitly converted to the text box
                                                ' string.
                                                txtCorpusFund.Text = Val(xSubNode.InnerText)
                                            Case "VoluntaryContribution"
                                                txtVoluntaryContriFund.Text = Val(xSubNode.InnerText)
                                            Case "GrantsReceivedFormGovt"
                                                txtGrantsReceivedFormGovt.Text = Val(xSubNode.InnerText)
                                            Case "GrantsReceivedFromCompanie"
                                                txtGrantsReceivedFromCompanie.Text = Val(xSubNode.InnerText)
                                            Case "OtherSpecificGrants"
                                                txtSpecificGrants.Text = Val(xSubNode.InnerText)
                                            Case "OtherDonation"
                                                txtOtherDonation.Text = Val(xSubNode.InnerText)
                                            Case "OtherThanCorpusFund"
                                                txtOthCurpusTotal.Text = Val(xSubNode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Foreign uses the same child names CorpusFundDonation and
                        ' OtherThanCorpusFund as Local but fills the separate F-prefixed boxes.
                        ' Which group a value came from decides its target.
                        Case "Foreign"
                            If xnodeL.HasChildNodes = True Then
                                For j As Integer = 0 To xnodeL.ChildNodes.Count - 1
                                    xSubNode = xnodeL.ChildNodes(j)
                                    If xSubNode IsNot Nothing Then
                                        xNodeName = xSubNode.Name.Replace(strVar, "")
                                        Select Case xNodeName
                                            Case "CorpusFundDonation"
                                                txtFCorpusFund.Text = Val(xSubNode.InnerText)
                                            Case "OtherThanCorpusFund"
                                                txtFOtherThanCorpusFund.Text = Val(xSubNode.InnerText)
                                            Case "ForeignContribution"
                                                txtForeignContriFund.Text = Val(xSubNode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' TotalContribution is a leaf directly under the schedule, so its own
                        ' InnerText is read without descending a level.
                        Case "TotalContribution"
                            txtTotalContriFund.Text = Val(xnodeL.InnerText)
                        Case "AnonymousDonations"
                            ' The anonymous-donation figures are kept in their own group and are
                            ' not folded into the Local or Foreign totals by this method.
                            If xnodeL.HasChildNodes = True Then
                                For j As Integer = 0 To xnodeL.ChildNodes.Count - 1
                                    xSubNode = xnodeL.ChildNodes(j)
                                    If xSubNode IsNot Nothing Then
                                        xNodeName = xSubNode.Name.Replace(strVar, "")
                                        Select Case xNodeName
                                            Case "AggregateAnonymousDonations"
                                                txtAnonymousAggregateInc.Text = Val(xSubNode.InnerText)
                                            Case "TotalDonationsReceived"
                                                txtDonationRcvd.Text = Val(xSubNode.InnerText)
                                            Case "AnonymousDonations115BBC"
                                                txtDonationChargable.Text = Val(xSubNode.InnerText)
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
