' Copies two sections of an XML return document into this form's controls: a house-property
' schedule and a verification block. Each method finds its section with an XPath "//" search built
' from a prefix plus a root element name, resolved through the supplied namespace manager. It then
' walks the section's children, comparing each name with the prefix removed. Both methods run
' under On Error Resume Next, so a missing child or a bad conversion skips only that statement.
' After the property import, the grid's change handler is invoked once, as though cell (0, 1) had
' been edited.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each property element at child index i fills column i + 1 of the property grid, one field
    ''' per row. Co-owners and tenants are appended to their own grids using counters that run
    ''' across all properties, and each of those rows is tagged with the owning property's serial
    ''' number.
    ''' </summary>
    Private Sub ImportScheduleHP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, a failed indexer, a null InnerText or a text-to-number conversion
        ' abandons only the current assignment, and the loop carries on.
        On Error Resume Next
        ' For a prefix "p:" and root "ScheduleHP", the path is "//p:ScheduleHP", which selects the
        ' first matching element at any depth; if none matches, the method exits before the change
        ' handler runs.
        Dim NodeAnnex As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim childNode As XmlNode
        Dim grandchildnode As XmlNode
        Dim i As Integer
        ' intCurRow and intNoOfTenant are not reset per property, so co-owners and tenants from
        ' every property stack into one continuous list.
        Dim intCurRow As Integer = 0
        Dim intNoOfTenant As Integer = 0
        If NodeAnnex Is Nothing Then Exit Sub
        If NodeAnnex.HasChildNodes Then
            For i = 0 To NodeAnnex.ChildNodes.Count - 1
                childNode = NodeAnnex.ChildNodes(i)
                If Not (childNode Is Nothing) Then
                    ' Replace strips every occurrence of the prefix, leaving the local name to
                    ' match against the cases below.
                    Select Case childNode.Name.Replace(strVar, "")
                        Case "PropertyDetails"
                            ' When i reaches ColumnCount - 1, HPAdvanceNext is called before
                            ' writing; for example, with 3 columns, i = 2 targets column 3, which
                            ' lies past the last index, 2.
                            If Not (i < (sprHouseProperty_Sheet1.ColumnCount - 1)) Then HPAdvanceNext()
                            If childNode.HasChildNodes Then
                                ' The serial number must appear before CoOwners and TenantDetails
                                ' in document order; otherwise those rows are tagged 0.
                                Dim intSno As Integer = 0
                                For k As Integer = 0 To childNode.ChildNodes.Count - 1
                                    grandchildnode = childNode.ChildNodes(k)
                                    If Not (grandchildnode Is Nothing) Then
                                        Select Case grandchildnode.Name.Replace(strVar, "")
                                            Case "HPSNo"
                                                ' The element text is implicitly converted to
                                                ' Integer, so non-numeric text raises an error and
                                                ' intSno keeps its previous value.
                                                intSno = grandchildnode.ChildNodes(0).InnerText
                                            Case "AddressDetailWithZipCode"
                                                ' Address children map by position: 0, 1 and 2
                                                ' (decoded through DecodeState) go to rows 0 to 2,
                                                ' child 4 goes to row 3 and child 3 goes to row 19.
                                                ' Row 19 is overwritten if a later Rentdetails
                                                ' element supplies child 10.
                                                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = grandchildnode.ChildNodes(0).InnerText
                                                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = grandchildnode.ChildNodes(1).InnerText
                                                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = DecodeState(grandchildnode.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = grandchildnode.ChildNodes(4).InnerText
                                                sprHouseProperty_Sheet1.Cells(19, i + 1).Value = grandchildnode.ChildNodes(3).InnerText
                                            Case "PropertyOwner"
                                                sprHouseProperty_Sheet1.Cells(20, i + 1).Value = grandchildnode.ChildNodes(0).InnerText
                                            Case "PropCoOwnedFlg"
                                                ' Only the exact text "YES" ticks the cell; anything
                                                ' else, including lowercase, clears it.
                                                If grandchildnode.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = True
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = False
                                                End If
                                            Case "AssessePercentShareProp"
                                                ' A percentage becomes a fraction, so 50 is stored
                                                ' as 0.5.
                                                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = grandchildnode.ChildNodes(0).InnerText / 100
                                            Case "CoOwners"
                                                ' Child 0 of each co-owner element is skipped;
                                                ' children 1 and 2 are copied, and child 3, the
                                                ' share, is divided by 100.
                                                sprITR2CoOwnerProp_Sheet1.Cells(intCurRow, 0).Text = intSno
                                                sprITR2CoOwnerProp_Sheet1.Cells(intCurRow, 1).Text = grandchildnode.ChildNodes(1).InnerText
                                                sprITR2CoOwnerProp_Sheet1.Cells(intCurRow, 2).Text = grandchildnode.ChildNodes(2).InnerText
                                                sprITR2CoOwnerProp_Sheet1.Cells(intCurRow, 3).Text = grandchildnode.ChildNodes(3).InnerText / 100
                                                intCurRow = intCurRow + 1
                                            Case "ifLetOut"
                                                ' A code other than Y, N or D leaves the cell's
                                                ' previous text unchanged.
                                                If grandchildnode.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let out"
                                                ElseIf grandchildnode.InnerText = "N" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                                                ElseIf grandchildnode.InnerText = "D" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Deemed let out"
                                                End If
                                            Case "TenantDetails"
                                                sprTenantDetails_Sheet1.Cells(intNoOfTenant, 0).Text = intSno
                                                ' Only children 1 and 2 are read; XmlNodeList
                                                ' returns Nothing for an index past its count.
                                                sprTenantDetails_Sheet1.Cells(intNoOfTenant, 1).Text = IIf(grandchildnode.ChildNodes(1) Is Nothing, "", grandchildnode.ChildNodes(1).InnerText)
                                                sprTenantDetails_Sheet1.Cells(intNoOfTenant, 2).Text = IIf(grandchildnode.ChildNodes(2) Is Nothing, "", grandchildnode.ChildNodes(2).InnerText)
                                                intNoOfTenant = intNoOfTenant + 1
                                            Case "NameofTenant"
                                                sprHouseProperty_Sheet1.Cells(7, i + 1).Text = grandchildnode.InnerText
                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, i + 1).Text = grandchildnode.InnerText
                                            Case "Rentdetails"
                                                ' Rent children 0 to 10 map to rows 9 to 19. Val
                                                ' turns blank or non-numeric leading text into 0, so
                                                ' "12abc" becomes 12. Row 9 is set through Value,
                                                ' and the rest are set through Text.
                                                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = Val(IIf(grandchildnode.ChildNodes(0) Is Nothing, 0, grandchildnode.ChildNodes(0).InnerText))
                                                sprHouseProperty_Sheet1.Cells(10, i + 1).Text = Val(IIf(grandchildnode.ChildNodes(1) Is Nothing, 0, grandchildnode.ChildNodes(1).InnerText))
                                                sprHouseProperty_Sheet1.Cells(11, i + 1).Text = Val(IIf(grandchildnode.ChildNodes(2) Is Nothing, 0, grandchildnode.ChildNodes(2).InnerText))
                                                sprHouseProperty_Sheet1.Cells(12, i + 1).Text = Val(IIf(grandchildnode.ChildNodes(3) Is Nothing, 0, grandchildnode.ChildNodes(3).InnerText))
                                                sprHouseProperty_Sheet1.Cells(13, i + 1).Text = Val(IIf(grandchildnode.ChildNodes(4) Is Nothing, 0, grandchildnode.ChildNodes(4).InnerText))
                                                sprHouseProperty_Sheet1.Cells(14, i + 1).Text = Val(IIf(grandchildnode.ChildNodes(5) Is Nothing, 0, grandchildnode.ChildNodes(5).InnerText))
                                                sprHouseProperty_Sheet1.Cells(15, i + 1).Text = Val(IIf(grandchildnode.ChildNodes(6) Is Nothing, 0, grandchildnode.ChildNodes(6).InnerText))
                                                sprHouseProperty_Sheet1.Cells(16, i + 1).Text = Val(IIf(grandchildnode.ChildNodes(7) Is Nothing, 0, grandchildnode.ChildNodes(7).InnerText))
                                                sprHouseProperty_Sheet1.Cells(17, i + 1).Text = Val(IIf(grandchildnode.ChildNodes(8) Is Nothing, 0, grandchildnode.ChildNodes(8).InnerText))
                                                sprHouseProperty_Sheet1.Cells(18, i + 1).Text = Val(IIf(grandchildnode.ChildNodes(9) Is Nothing, 0, grandchildnode.ChildNodes(9).InnerText))
                                                sprHouseProperty_Sheet1.Cells(19, i + 1).Text = Val(IIf(grandchildnode.ChildNodes(10) Is Nothing, 0, grandchildnode.ChildNodes(10).InnerText))
                                        End Select
                                    End If
                                Next
                            End If
                        ' These two totals are copied verbatim into text boxes, without any
                        ' numeric conversion.
                        Case "PassThroghIncome"
                            txtRentEarlierYear.Text = childNode.InnerText
                        Case "TotalIncomeChargeableUnHP"
                            txtHousePropIncome.Text = childNode.InnerText
                    End Select
                End If
            Next
        End If
        ' This call runs even when the schedule element had no children, using a fresh SpreadView
        ' over sprHouseProperty with row 0 and column 1 as the changed cell.
        sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
    End Sub

    ''' <summary>
    ''' Fills the declarant's name, father's name, PAN, capacity and date from the verification
    ''' element, using the same prefix-stripped name matching as the schedule import.
    ''' </summary>
    Private Sub ImportVerification(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim NodeAnnex As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim childNode As XmlNode
        If NodeAnnex Is Nothing Then Exit Sub
        If NodeAnnex.HasChildNodes() Then
            For i As Integer = 0 To NodeAnnex.ChildNodes.Count - 1
                childNode = NodeAnnex.ChildNodes(i)
                If Not (childNode Is Nothing) Then
                    Select Case childNode.Name.Replace(strVar, "")
                        Case "Declaration"
                            ' Declaration children are read by position, 0 to 3, so a reordered or
                            ' shortened element fills the wrong boxes or stops at the first
                            ' missing index.
                            txtFullName.Text = childNode.ChildNodes(0).InnerText
                            txtFatherName.Text = childNode.ChildNodes(1).InnerText
                            txtVerificationPAN.Text = childNode.ChildNodes(2).InnerText
                            ' The raw code is assigned as text first; each of the six known codes
                            ' then selects a fixed list index, and any other code keeps whatever
                            ' the text assignment produced.
                            cboCapacity.Text = childNode.ChildNodes(3).InnerText
                            Select Case childNode.ChildNodes(3).InnerText
                                Case "MD"
                                    cboCapacity.SelectedIndex = 0
                                Case "DR"
                                    cboCapacity.SelectedIndex = 1
                                Case "OL"
                                    cboCapacity.SelectedIndex = 2
                                Case "RA"
                                    cboCapacity.SelectedIndex = 3
                                Case "PO"
                                    cboCapacity.SelectedIndex = 4
                                Case "AS"
                                    cboCapacity.SelectedIndex = 5
                            End Select
                        ' Place is matched but deliberately ignored, so it does not fall through
                        ' to another case.
                        Case "Place"

                        Case "Date"
                            ' The date is applied only if IsDate accepts it under the current
                            ' culture; it is then rewritten in day/month/year order for the masked
                            ' box.
                            If IsDate(childNode.InnerText) Then
                                mskFormDate.Text = CDate(childNode.InnerText).ToString("dd/MM/yyyy")
                            End If

                    End Select
                End If

            Next
        End If
    End Sub
End Class
