' Loads the house-property schedule from a parsed XML return into this form's grids and text
' boxes. It finds the schedule's root element and walks its direct children. Each PropertyDetails
' child fills column i + 1 of the house-property sheet. Its co-owner and tenant entries are
' appended as rows to two other sheets, tagged with the property's serial number. The two total
' elements go straight into text boxes. The sheet's change handler is then fired once. Because of
' On Error Resume Next, a failing statement is skipped and loading continues.
Imports System.Xml
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    Private Sub ImportScheduleHP(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim xmlNode As XmlNode
        Dim XmlLev1Node As XmlNode
        Dim XmlLev2Node As XmlNode
        Dim i As Integer
        ' Row counters for the co-owner and tenant sheets are declared outside the property loop,
        ' so rows from every property accumulate one after another rather than restarting at zero
        ' per property.
        Dim intCoOwnVar As Integer = 0
        Dim intTenantVar As Integer = 0

        ' strVar is the element-name prefix; it is prepended here for the XPath search and later
        ' stripped from child names with Replace, so the Select Case labels compare against bare
        ' names.
        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If xmlNode Is Nothing Then Exit Sub


        If xmlNode.HasChildNodes Then
            '|- Schedule HP(Details of Income from House Property) - Level 1
            For i = 0 To xmlNode.ChildNodes.Count - 1
                ' i counts every child of the root, including the total elements, so the grid
                ' column i + 1 tracks position among all children rather than among
                ' PropertyDetails entries only; column 0 is never written here.
                XmlLev1Node = xmlNode.ChildNodes(i)
                If Not XmlLev1Node Is Nothing Then

                    Select Case XmlLev1Node.Name.Replace(strVar, "")
                        Case "PropertyDetails"
                            '|- PropertyDetails(Complete Address of Property) - Level 2
                            If XmlLev1Node.HasChildNodes Then
                                ' HPAdvanceNext runs before any cell in column i + 1 is written,
                                ' once i reaches the last column index; for example, with
                                ' ColumnCount 3 it first triggers at i = 2, ahead of writing
                                ' column 3.
                                If i >= sprHouseProperty_Sheet1.ColumnCount - 1 Then
                                    HPAdvanceNext()

                                End If
                                ' s takes the HPSNo value and tags this property's co-owner and
                                ' tenant rows; if HPSNo comes after those elements in document
                                ' order, they are tagged 0.
                                Dim s As Integer = 0
                                For j As Integer = 0 To XmlLev1Node.ChildNodes.Count - 1
                                    XmlLev2Node = XmlLev1Node.ChildNodes(j)

                                    If Not XmlLev2Node Is Nothing Then

                                        Select Case XmlLev2Node.Name.Replace(strVar, "")
                                            Case "HPSNo"
                                                s = CInt(XmlLev2Node.ChildNodes(0).InnerText)
                                            Case "AddressDetail"
                                                ' The first four AddressDetail children go to rows 0
                                                ' to 3, and the third is passed through DecodeState
                                                ' before display.
                                                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = IIf(XmlLev2Node.ChildNodes(0) Is Nothing, 0, XmlLev2Node.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = IIf(XmlLev2Node.ChildNodes(1) Is Nothing, 0, XmlLev2Node.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = IIf(XmlLev2Node.ChildNodes(2) Is Nothing, "", DecodeState(XmlLev2Node.ChildNodes(2).InnerText))
                                                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = IIf(XmlLev2Node.ChildNodes(3) Is Nothing, 0, XmlLev2Node.ChildNodes(3).InnerText)
                                            Case "AddressDetailWithZipCode"
                                                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = IIf(XmlLev2Node.ChildNodes(0) Is Nothing, 0, XmlLev2Node.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = IIf(XmlLev2Node.ChildNodes(1) Is Nothing, 0, XmlLev2Node.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = IIf(XmlLev2Node.ChildNodes(2) Is Nothing, "", DecodeState(XmlLev2Node.ChildNodes(2).InnerText))
                                                ' The zip-code variant reads child 4 instead of
                                                ' child 3 for row 3, skipping the child in between.
                                                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = IIf(XmlLev2Node.ChildNodes(4) Is Nothing, 0, XmlLev2Node.ChildNodes(4).InnerText)
                                            Case "PropCoOwnedFlg"
                                                ' Only the exact text "YES" checks the co-owned
                                                ' cell; any other text, including lower case or
                                                ' empty, clears it.
                                                If XmlLev2Node.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = True
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = False
                                                End If
                                            Case "AsseseeShareProperty"
                                                ' The share is stored as a fraction of 100, so 50
                                                ' becomes 0.5; Val yields 0 for non-numeric text.
                                                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = Val(XmlLev2Node.ChildNodes(0).InnerText) / 100
                                            Case "CoOwners"
                                                ' Column 0 holds the property serial s rather than
                                                ' the element's own first child, which is not read.
                                                sprITR2CoOwnerProp_Sheet1.Cells(intCoOwnVar, 0).Text = s
                                                sprITR2CoOwnerProp_Sheet1.Cells(intCoOwnVar, 1).Text = IIf(XmlLev2Node.ChildNodes(1) Is Nothing, 0, XmlLev2Node.ChildNodes(1).InnerText)
                                                sprITR2CoOwnerProp_Sheet1.Cells(intCoOwnVar, 2).Text = IIf(XmlLev2Node.ChildNodes(2) Is Nothing, 0, XmlLev2Node.ChildNodes(2).InnerText)
                                                ' As with the assessee share, the co-owner
                                                ' percentage is divided by 100, so 25 is stored as
                                                ' 0.25.
                                                sprITR2CoOwnerProp_Sheet1.Cells(intCoOwnVar, 3).Text = IIf(XmlLev2Node.ChildNodes(3) Is Nothing, 0, Val(XmlLev2Node.ChildNodes(3).InnerText) / 100)
                                                intCoOwnVar = intCoOwnVar + 1
                                            Case "ifLetOut"
                                                ' Codes Y, N and D map to the three occupancy
                                                ' labels; any other value leaves row 6 unchanged.
                                                If XmlLev2Node.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let out"
                                                ElseIf XmlLev2Node.InnerText = "N" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                                                ElseIf XmlLev2Node.InnerText = "D" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Deemed let out"
                                                End If
                                            Case "TenantDetails"
                                                ' Tenant rows follow the co-owner pattern: the
                                                ' serial s goes in column 0, then the element's
                                                ' second and third children go in columns 1 and 2.
                                                sprTenantDetails_Sheet1.Cells(intTenantVar, 0).Text = CStr(s)
                                                sprTenantDetails_Sheet1.Cells(intTenantVar, 1).Text = IIf(XmlLev2Node.ChildNodes(1) Is Nothing, 0, XmlLev2Node.ChildNodes(1).InnerText)
                                                sprTenantDetails_Sheet1.Cells(intTenantVar, 2).Text = IIf(XmlLev2Node.ChildNodes(2) Is Nothing, 0, XmlLev2Node.ChildNodes(2).InnerText)
                                                intTenantVar = intTenantVar + 1

                                            Case "NameofTenant"
                                                sprHouseProperty_Sheet1.Cells(7, i + 1).Text = XmlLev2Node.InnerText
                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, i + 1).Text = XmlLev2Node.InnerText

                                            Case "Rentdetails"
                                                ' The ten Rentdetails children map in order to rows
                                                ' 9 to 18; only row 9 is assigned through Value, the
                                                ' rest through Text.
                                                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = IIf(XmlLev2Node.ChildNodes(0) Is Nothing, 0, XmlLev2Node.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(10, i + 1).Text = IIf(XmlLev2Node.ChildNodes(1) Is Nothing, 0, XmlLev2Node.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(11, i + 1).Text = IIf(XmlLev2Node.ChildNodes(2) Is Nothing, 0, XmlLev2Node.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(12, i + 1).Text = IIf(XmlLev2Node.ChildNodes(3) Is Nothing, 0, XmlLev2Node.ChildNodes(3).InnerText)
                                                sprHouseProperty_Sheet1.Cells(13, i + 1).Text = IIf(XmlLev2Node.ChildNodes(4) Is Nothing, 0, XmlLev2Node.ChildNodes(4).InnerText)
                                                sprHouseProperty_Sheet1.Cells(14, i + 1).Text = IIf(XmlLev2Node.ChildNodes(5) Is Nothing, 0, XmlLev2Node.ChildNodes(5).InnerText)
                                                sprHouseProperty_Sheet1.Cells(15, i + 1).Text = IIf(XmlLev2Node.ChildNodes(6) Is Nothing, 0, XmlLev2Node.ChildNodes(6).InnerText)
                                                sprHouseProperty_Sheet1.Cells(16, i + 1).Text = IIf(XmlLev2Node.ChildNodes(7) Is Nothing, 0, XmlLev2Node.ChildNodes(7).InnerText)
                                                sprHouseProperty_Sheet1.Cells(17, i + 1).Text = IIf(XmlLev2Node.ChildNodes(8) Is Nothing, 0, XmlLev2Node.ChildNodes(8).InnerText)
                                                sprHouseProperty_Sheet1.Cells(18, i + 1).Text = IIf(XmlLev2Node.ChildNodes(9) Is Nothing, 0, XmlLev2Node.ChildNodes(9).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' These two elements are totals directly under the root and are copied
                        ' into text boxes as plain text.
                        Case "RentArearsSec25BAfter30pcDeduct"
                            txtArrearsOfRent.Text = XmlLev1Node.InnerText
                        Case "TotalIncomeChargeableUnHP"
                            txtHousePropIncome.Text = XmlLev1Node.InnerText
                    End Select
                End If
            Next
        End If

        ' A synthetic change event for row 0, column 1 is raised after all cells are filled, so
        ' the handler's processing runs once on the loaded data.
        sprHouseProperty_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))

    End Sub

End Class
