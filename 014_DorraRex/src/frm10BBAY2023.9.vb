' Loads a saved Form 10BB XML file back into this form's controls. ImportXML loads the document
' and walks the root element's direct children. It strips an ns2: or ns3: prefix from each child's
' name, then sends Declaration and Annexture elements to their loaders along with the whole
' document. LoadDeclaration copies the Point1 fields into text boxes and a combo box, and
' LoadAnnexture walks the Part1 and Part2 children using the same prefix rule. A separate button
' passes the form code to a JSON validation object.
Imports System.Xml

Partial Public Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FileName must name an XML file. The form's controls are filled in place and nothing is
    ''' returned.
    ''' </summary>
    Private Sub ImportXML(ByVal FileName As String)

        Dim XmlDoc As New Xml.XmlDocument, Count As Integer
        ' From here on, any runtime error resumes at the next statement of this method. That
        ' includes errors raised inside LoadDeclaration or LoadAnnexture, which have no handler of
        ' their own. So a bad field ends that loader early, and the loop carries on with the next
        ' top-level element.
        On Error Resume Next

        XmlDoc.Load(FileName)

        Dim root As XmlNode
        Dim NodeName As String
        For x As Integer = 0 To XmlDoc.DocumentElement.ChildNodes.Count - 1

            root = XmlDoc.DocumentElement.ChildNodes(x)

            If root.Equals(Nothing) = True Then Exit Sub

            ' Count is never assigned, so it stays 0. A top-level element is therefore skipped
            ' when its first child has no children of its own.
            If XmlDoc.DocumentElement.ChildNodes(x).ChildNodes(Count).ChildNodes.Count = 0 Then Continue For

            ' Both prefixes are exactly four characters, so Substring(4, Length - 4) removes them.
            ' For example, "ns2:Declaration" (15 characters) becomes "Declaration", while
            ' unprefixed names pass through unchanged.
            If root.Name.StartsWith("ns2:") Or root.Name.StartsWith("ns3:") Then
                NodeName = root.Name.Substring(4, root.Name.Length - 4)
            Else
                NodeName = root.Name
            End If

            Select Case NodeName
                ' CreationInfo, Form_Details and any unlisted element are recognised but load
                ' nothing.
                Case "CreationInfo"

                Case "Form_Details"

                Case "Declaration"
                    LoadDeclaration(XmlDoc, root)

                Case "Annexture"
                    LoadAnnexture(XmlDoc, root)

                Case Else

            End Select
        Next
    End Sub
    ''' <summary>
    ''' Only children named Part1 or Part2 are visited. Each of their child names is stripped of its
    ''' prefix in the same way as in ImportXML.
    ''' </summary>
    Private Sub LoadAnnexture(ByRef document As XmlDocument, ByRef root As XmlNode)
        If root.HasChildNodes = True Then
            Dim i As Integer, j As Integer, ParentCount As Integer = 0, ChildCount As Integer = 0
            Dim Sno As Integer = 0, Nature As Integer = 0, SharePer As Integer = 0, InvestmentHeld As Integer = 0, ClosingBal As Integer = 0, Renounce As Integer = 0, Reason As Integer = 0, Amount As Integer = 0
            Dim NodeName As String
            Dim ChildNode As String
            For i = 0 To root.ChildNodes.Count - 1

                If root.ChildNodes.Item(i).Name.StartsWith("ns2:") Or root.ChildNodes.Item(i).Name.StartsWith("ns3:") Then
                    NodeName = root.ChildNodes.Item(i).Name.Substring(4, root.ChildNodes.Item(i).Name.Length - 4)
                Else
                    NodeName = root.ChildNodes.Item(i).Name
                End If

                Select Case NodeName
                    Case "Part1"

                        If root.ChildNodes.Item(i).HasChildNodes = True Then
                            For j = 0 To root.ChildNodes.Item(i).ChildNodes.Count - 1
                                If root.ChildNodes.Item(i).ChildNodes.Item(j).Name.StartsWith("ns2:") Or root.ChildNodes.Item(i).ChildNodes.Item(j).Name.StartsWith("ns3:") Then
                                    ChildNode = root.ChildNodes.Item(i).ChildNodes.Item(j).Name.Substring(4, root.ChildNodes.Item(i).ChildNodes.Item(j).Name.Length - 4)

                                Else
                                    ChildNode = root.ChildNodes.Item(i).ChildNodes.Item(j).Name
                                End If
                            Next
                        End If
                    Case "Part2"
                        If root.ChildNodes.Item(i).HasChildNodes = True Then
                            For j = 0 To root.ChildNodes.Item(i).ChildNodes.Count - 1
                                If root.ChildNodes.Item(i).ChildNodes.Item(j).Name.StartsWith("ns2:") Or root.ChildNodes.Item(i).ChildNodes.Item(j).Name.StartsWith("ns3:") Then
                                    ChildNode = root.ChildNodes.Item(i).ChildNodes.Item(j).Name.Substring(4, root.ChildNodes.Item(i).ChildNodes.Item(j).Name.Length - 4)
                                Else
                                    ChildNode = root.ChildNodes.Item(i).ChildNodes.Item(j).Name
                                End If
                            Next
                        End If
                    Case Else
                End Select
            Next
        End If
    End Sub
    ''' <summary>
    ''' Only the Point1 element is read. Its children are matched by unprefixed name and copied into
    ''' controls, and unlisted names fall through the Select unhandled.
    ''' </summary>
    Private Sub LoadDeclaration(ByRef document As XmlDocument, ByRef root As XmlNode)
        If root.HasChildNodes = True Then
            Dim i As Integer, j As Integer
            Dim NodeName As String
            Dim ChildNode As String
            For i = 0 To root.ChildNodes.Count - 1

                If root.ChildNodes.Item(i).Name.StartsWith("ns2:") Or root.ChildNodes.Item(i).Name.StartsWith("ns3:") Then
                    NodeName = root.ChildNodes.Item(i).Name.Substring(4, root.ChildNodes.Item(i).Name.Length - 4)
                Else
                    NodeName = root.ChildNodes.Item(i).Name
                End If

                Select Case NodeName
                    Case "Point1"
                        If root.ChildNodes.Item(i).HasChildNodes = True Then
                            For j = 0 To root.ChildNodes.Item(i).ChildNodes.Count - 1
                                If root.ChildNodes.Item(i).ChildNodes.Item(j).Name.StartsWith("ns2:") Or root.ChildNodes.Item(i).ChildNodes.Item(j).Name.StartsWith("ns3:") Then
                                    ChildNode = root.ChildNodes.Item(i).ChildNodes.Item(j).Name.Substring(4, root.ChildNodes.Item(i).ChildNodes.Item(j).Name.Length - 4)
                                Else
                                    ChildNode = root.ChildNodes.Item(i).ChildNodes.Item(j).Name
                                End If
                                Select Case ChildNode
                                    Case "IWe1"
                                        ' The stored text is an item index, so "1" selects the
                                        ' second entry of the combo box. Non-numeric text raises
                                        ' an error, which ends this method and returns control to
                                        ' ImportXML.
                                        cboform10bnewIorWe.SelectedIndex = CInt(root.ChildNodes(i).ChildNodes(j).InnerText)
                                    Case "TrustName"
                                        txtform10bnewverName.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "TrustPAN"
                                    ' TrustPAN, BSPLDate and TrustInstType are matched but not
                                    ' written to any control.
                                    Case "BSPLDate"
                                    Case "TrustInstType"
                                    Case "Comments"
                                        txtform10bnewtextbook.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "PlaceofSign"
                                        txtform10bnewPlace.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "DateOfSign"
                                        ' CDate parses the stored text, and Format rewrites it as
                                        ' day, month and four-digit year separated by slashes.
                                        ' Text that CDate cannot parse stops the remaining Point1
                                        ' fields from loading.
                                        txtdate.Text = Format(CDate(root.ChildNodes(i).ChildNodes(j).InnerText), "dd/MM/yyyy")
                                    Case "Name"
                                        Cboform10bnewCaName.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "MembershipNo"
                                        txtform10bnewMemberShipNum.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                    Case "Address"
                                        txtCAFirmAddress.Text = root.ChildNodes(i).ChildNodes(j).InnerText
                                End Select
                            Next
                        End If

                    Case Else
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Hands the form code "10BB" to a new validator object. This click does nothing else.
    ''' </summary>
    Private Sub btnCheckWithValidator_Click(sender As Object, e As EventArgs) Handles btnCheckWithValidator.Click
        Dim ValidationObj As New JsonValidationSW
        ValidationObj.ITRSelection("10BB", "")
    End Sub
End Class
