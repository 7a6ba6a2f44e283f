' Loads a house-property schedule from an XML return document into this form's grids and text
' boxes. ImportScheduleHP finds the schedule root by prefix plus name and walks its children. Each
' PropertyDetails child fills one column of the house-property sheet. Co-owner and tenant entries
' are appended as rows to two other sheets, using row counters that run across all properties.
' Three summary figures go to text boxes, and the sheet's change handler is then run once. Errors
' are skipped statement by statement, so a malformed node leaves cells unfilled instead of
' stopping the import.
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is put in front of RootNodeName in the XPath and removed from each child's name
    ''' before matching, so the case labels are written without it; nsmgr must resolve whatever
    ''' prefix strVar carries.
    ''' </summary>
    Private Sub ImportScheduleHP(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Any failing statement, such as CInt on non-numeric text or reading InnerText of a
        ' missing child, is abandoned and execution continues with the next one.
        On Error Resume Next
        ' XmlNo and XmlNo1 are the next free rows in the co-owner and tenant sheets; they are not
        ' reset per property, so rows from every property stack one after another.
        Dim XmlNo, XmlNo1 As Integer
        Dim RootNode, ChildNode, GrandChildNode As System.Xml.XmlNode
        XmlNo = 0
        XmlNo1 = 0
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no schedule present, nothing is written and the change handler below is not run.
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes Then
            Dim i As Integer
            ' i counts every child of the root, not only PropertyDetails, and selects sheet column
            ' i+1; for example, the third child (i = 2) fills column 3.
            For i = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(i)
                If Not ChildNode Is Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")

                        Case "PropertyDetails"
                            If ChildNode.HasChildNodes Then
                                ' When column i+1 would be at or past the last column,
                                ' HPAdvanceNext runs before any cell in that column is written;
                                ' with 3 columns, i = 2 triggers it.
                                If i >= sprHouseProperty_Sheet1.ColumnCount - 1 Then
                                    HPAdvanceNext()
                                End If
                                Dim j As Integer
                                ' XmlAddr is reset to 0 for each property and tags its co-owner
                                ' and tenant rows, so HPSNo must come before those nodes in
                                ' document order.
                                Dim XmlAddr As Integer = 0
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    GrandChildNode = ChildNode.ChildNodes(j)
                                    If Not GrandChildNode Is Nothing Then
                                        Select Case GrandChildNode.Name.Replace(strVar, "")
                                            Case "HPSNo"
                                                ' Non-numeric serial text fails CInt, and XmlAddr
                                                ' stays 0.
                                                XmlAddr = CInt((GrandChildNode.ChildNodes).Item(0).InnerText)
                                            Case "AddressDetail"
                                                ' IIf evaluates both branches, so a missing child
                                                ' still raises an error on InnerText; that error is
                                                ' skipped, and the cell keeps its earlier content
                                                ' instead of receiving 0.
                                                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = IIf(GrandChildNode.ChildNodes(0) Is Nothing, 0, GrandChildNode.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = IIf(GrandChildNode.ChildNodes(1) Is Nothing, 0, GrandChildNode.ChildNodes(1).InnerText)
                                                ' The state text passes through DecodeState, and its
                                                ' fallback is an empty string rather than 0.
                                                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = IIf(GrandChildNode.ChildNodes(2) Is Nothing, "", DecodeState(GrandChildNode.ChildNodes(2).InnerText))
                                                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = IIf(GrandChildNode.ChildNodes(3) Is Nothing, 0, GrandChildNode.ChildNodes(3).InnerText)

                                            Case "PropCoOwnedFlg"
                                                ' Only the exact text "YES" ticks the box; any other
                                                ' text, including lower case, clears it.
                                                If GrandChildNode.InnerText = "YES" Then sprHouseProperty_Sheet1.Cells(4, i + 1).Value = True Else sprHouseProperty_Sheet1.Cells(4, i + 1).Value = False

                                            Case "AsseseeShareProperty"
                                                ' The percentage is stored as a fraction, so 50
                                                ' becomes 0.5; Val gives 0 for text that does not
                                                ' start with a number.
                                                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = Val(GrandChildNode.ChildNodes(0).InnerText) / 100

                                            Case "CoOwners"

                                                ' Column 0 takes the property serial rather than the
                                                ' co-owner's first child, which is never read.
                                                sprITR2CoOwnerProp_Sheet1.Cells(XmlNo, 0).Text = XmlAddr
                                                sprITR2CoOwnerProp_Sheet1.Cells(XmlNo, 1).Text = IIf(GrandChildNode.ChildNodes(1) Is Nothing, 0, GrandChildNode.ChildNodes(1).InnerText)
                                                sprITR2CoOwnerProp_Sheet1.Cells(XmlNo, 2).Text = IIf(GrandChildNode.ChildNodes(2) Is Nothing, 0, GrandChildNode.ChildNodes(2).InnerText)
                                                ' The co-owner share is also stored as a fraction,
                                                ' so 25 becomes 0.25.
                                                sprITR2CoOwnerProp_Sheet1.Cells(XmlNo, 3).Text = IIf(GrandChildNode.ChildNodes(3) Is Nothing, 0, Val(GrandChildNode.ChildNodes(3).InnerText) / 100)
                                                XmlNo += 1

                                            Case "ifLetOut"
                                                ' Values other than Y, N or D leave the let-out cell
                                                ' unchanged.
                                                If GrandChildNode.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let out"
                                                ElseIf GrandChildNode.InnerText = "N" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                                                ElseIf GrandChildNode.InnerText = "D" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Deemed let out"
                                                End If

                                            Case "TenantDetails"
                                                ' Tenant rows follow the same pattern as co-owner
                                                ' rows: the serial in column 0, then children 1 and
                                                ' 2.
                                                sprTenantDetails_Sheet1.Cells(XmlNo1, 0).Text = XmlAddr
                                                sprTenantDetails_Sheet1.Cells(XmlNo1, 1).Text = IIf(GrandChildNode.ChildNodes(1) Is Nothing, 0, GrandChildNode.ChildNodes(1).InnerText)
                                                sprTenantDetails_Sheet1.Cells(XmlNo1, 2).Text = IIf(GrandChildNode.ChildNodes(2) Is Nothing, 0, GrandChildNode.ChildNodes(2).InnerText)

                                                XmlNo1 += 1

                                            Case "NameofTenant"
                                                sprHouseProperty_Sheet1.Cells(7, i + 1).Text = GrandChildNode.InnerText

                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, i + 1).Text = GrandChildNode.InnerText

                                            Case "Rentdetails"
                                                ' The ten rent children map by position to rows 9
                                                ' through 18; row 9 is set through Value and the
                                                ' rest through Text.
                                                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = IIf(GrandChildNode.ChildNodes(0) Is Nothing, 0, GrandChildNode.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(10, i + 1).Text = IIf(GrandChildNode.ChildNodes(1) Is Nothing, 0, GrandChildNode.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(11, i + 1).Text = IIf(GrandChildNode.ChildNodes(2) Is Nothing, 0, GrandChildNode.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(12, i + 1).Text = IIf(GrandChildNode.ChildNodes(3) Is Nothing, 0, GrandChildNode.ChildNodes(3).InnerText)
                                                sprHouseProperty_Sheet1.Cells(13, i + 1).Text = IIf(GrandChildNode.ChildNodes(4) Is Nothing, 0, GrandChildNode.ChildNodes(4).InnerText)
                                                sprHouseProperty_Sheet1.Cells(14, i + 1).Text = IIf(GrandChildNode.ChildNodes(5) Is Nothing, 0, GrandChildNode.ChildNodes(5).InnerText)
                                                sprHouseProperty_Sheet1.Cells(15, i + 1).Text = IIf(GrandChildNode.ChildNodes(6) Is Nothing, 0, GrandChildNode.ChildNodes(6).InnerText)
                                                sprHouseProperty_Sheet1.Cells(16, i + 1).Text = IIf(GrandChildNode.ChildNodes(7) Is Nothing, 0, GrandChildNode.ChildNodes(7).InnerText)
                                                sprHouseProperty_Sheet1.Cells(17, i + 1).Text = IIf(GrandChildNode.ChildNodes(8) Is Nothing, 0, GrandChildNode.ChildNodes(8).InnerText)
                                                sprHouseProperty_Sheet1.Cells(18, i + 1).Text = IIf(GrandChildNode.ChildNodes(9) Is Nothing, 0, GrandChildNode.ChildNodes(9).InnerText)
                                        End Select
                                    End If
                                Next j
                            End If

                        ' The summary figures are copied as raw text, with no numeric check.
                        Case "RentOfEarlierYrSec25AandAA"
                            txtRentEarlierYear.Text = ChildNode.InnerText

                        Case "RentArearsSec25BAfter30pcDeduct"
                            txtArrearsOfRent.Text = ChildNode.InnerText

                        Case "TotalIncomeChargeableUnHP"    'HP Total
                            txtHousePropIncome.Text = ChildNode.InnerText

                    End Select
                End If
            Next
        End If
        ' Runs once after every node has been read, as if the cell at row 0, column 1 had been
        ' edited, so the handler sees the fully imported sheet.
        sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))

    End Sub

End Class
