' Part of the frmITR3 form. It loads a house-property schedule from an XML return into spreadsheet
' grids, maps exemption section codes to display text, and switches which cells of a TDS 16A row
' can be edited based on the first column. It also pairs Enter and Leave handlers on several grids
' and recomputes a derived column in the 26QB grid on each edit. The import writes one property
' per grid column. It sends co-owner and tenant details to their own sheets, using counters that
' carry on from one property to the next. After writing, it invokes the house-property change
' handler once.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports ElvaTec
Imports System.Xml
Imports System.Xml.Serialization
Imports mshtml
Imports MySql.Data.Common

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the schedule root node and walks its children in document order. Each PropertyDetails
    ''' child fills column i + 1 of the house-property sheet, so column 0 is never written here.
    ''' strVar is prepended to the root name in the XPath and stripped from each child name before
    ''' matching. This lets the Select Case labels be written without it.
    ''' </summary>
    Private Sub ImportScheduleHP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any exception jumps to the next statement. A malformed node, such as a missing text
        ' child or a non-numeric number, leaves that cell as it was, and the import goes on with
        ' the rest.
        On Error Resume Next
        Dim objXmlNode As XmlNode = Nothing
        ' inti is the next free row in the co-owner sheet and intJ the next free row in the tenant
        ' sheet. Both persist across all properties, so rows from later properties are placed
        ' after those of earlier ones.
        Dim inti, intJ As Integer
        inti = 0
        intJ = 0
        ' "//" searches at any depth and SelectSingleNode takes only the first match. With strVar
        ' "p:" and RootNodeName "Root", the path is "//p:Root", resolved through nsmgr.
        objXmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If objXmlNode Is Nothing Then
            Exit Sub
        End If

        If objXmlNode.HasChildNodes Then
            Dim objXmlNode_Child As XmlNode
            ' i counts every child of the root, not only PropertyDetails, so the target column
            ' also shifts for any sibling that comes before a property. For example, a property
            ' that is the first child lands in column 1.
            For i = 0 To objXmlNode.ChildNodes.Count - 1
                objXmlNode_Child = objXmlNode.ChildNodes.Item(i)

                If objXmlNode_Child IsNot Nothing Then
                    Select Case objXmlNode_Child.Name.Replace(strVar, "")
                        Case "PropertyDetails"
                            If objXmlNode_Child.HasChildNodes = True Then
                                ' The condition is true exactly when column i + 1 would be at or
                                ' past the sheet's last index. For example, with ColumnCount 3 and
                                ' i = 2, column 3 does not exist, so HPAdvanceNext is called
                                ' before any cell of that column is written.
                                If Not i < sprHouseProperty_Sheet1.ColumnCount - 1 Then
                                    HPAdvanceNext()
                                End If

                                Dim objXmlNode_SubChild As XmlNode
                                ' HPSNo is later stamped into the co-owner and tenant rows to link
                                ' them to this property. It must therefore appear before CoOwners
                                ' and TenantDetails in the XML, or those rows receive 0.
                                Dim HPSNo As Integer = 0

                                For intChildCounter = 0 To objXmlNode_Child.ChildNodes.Count - 1
                                    objXmlNode_SubChild = objXmlNode_Child.ChildNodes.Item(intChildCounter)

                                    If objXmlNode_SubChild IsNot Nothing Then
                                        Select Case objXmlNode_SubChild.Name.Replace(strVar, "")
                                            Case "HPSNo"
                                                ' The first child is the text node. Its string is
                                                ' converted implicitly to Integer, so a non-numeric
                                                ' value raises an error and HPSNo stays 0.
                                                HPSNo = objXmlNode_SubChild.ChildNodes(0).InnerText
                                            Case "AddressDetailWithZipCode"
                                                ' Address parts go to fixed rows: detail 0, city 1,
                                                ' state 2, PIN 3, country 19, ZIP 20. The order of
                                                ' the XML elements does not matter.
                                                For SubAddChildCounter = 0 To objXmlNode_SubChild.ChildNodes.Count - 1
                                                    Select Case objXmlNode_SubChild.ChildNodes.Item(SubAddChildCounter).Name.Replace(strVar, "")
                                                        Case "AddrDetail"
                                                            sprHouseProperty_Sheet1.Cells(0, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(SubAddChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(SubAddChildCounter).InnerText)
                                                        Case "CityOrTownOrDistrict"
                                                            sprHouseProperty_Sheet1.Cells(1, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(SubAddChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(SubAddChildCounter).InnerText)
                                                        Case "StateCode"
                                                            ' The state code is run through DecodeState before
                                                            ' it is shown. An absent node would give an empty
                                                            ' string rather than the 0 used for the other
                                                            ' address rows.
                                                            sprHouseProperty_Sheet1.Cells(2, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(SubAddChildCounter) Is Nothing, "", DecodeState(objXmlNode_SubChild.ChildNodes.Item(SubAddChildCounter).InnerText))
                                                        Case "PinCode"
                                                            sprHouseProperty_Sheet1.Cells(3, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(SubAddChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(SubAddChildCounter).InnerText)
                                                        Case "CountryCode"
                                                            ' Row 19 shows the result of GetCountryName, a
                                                            ' hyphen, then the raw code. For a code "C", the
                                                            ' text is GetCountryName("C") & "-C".
                                                            sprHouseProperty_Sheet1.Cells(19, i + 1).Text = GetCountryName(objXmlNode_SubChild.ChildNodes.Item(SubAddChildCounter).InnerText).ToString() & "-" & objXmlNode_SubChild.ChildNodes.Item(SubAddChildCounter).InnerText.ToString()
                                                        Case "ZipCode"
                                                            sprHouseProperty_Sheet1.Cells(20, i + 1).Text = objXmlNode_SubChild.ChildNodes.Item(SubAddChildCounter).InnerText
                                                    End Select
                                                Next
                                            Case "PropCoOwnedFlg"
                                                ' Only the exact text "YES" marks the property as
                                                ' co-owned. Any other value, including lower case or
                                                ' empty, stores False in row 4.
                                                If objXmlNode_SubChild.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = True
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = False
                                                End If
                                            Case "AsseseeShareProperty"
                                                ' The percentage is stored as a fraction, so 50
                                                ' becomes 0.5. Val gives 0 for non-numeric text,
                                                ' which stores 0.
                                                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = Val(objXmlNode_SubChild.ChildNodes(0).InnerText) / 100
                                            Case "CoOwners"
                                                ' The co-owner sheet grows by one row when inti
                                                ' reaches its last row. For example, with RowCount 1
                                                ' and inti 0, the sheet becomes 2 rows, so there is
                                                ' always a row past the one being written.
                                                If (inti >= sprITR2CoOwnerProp_Sheet1.RowCount - 1) Then
                                                    sprITR2CoOwnerProp_Sheet1.RowCount += 1
                                                End If
                                                For coOwnersCounter As Integer = 0 To objXmlNode_SubChild.ChildNodes.Count - 1
                                                    Select Case objXmlNode_SubChild.ChildNodes(coOwnersCounter).Name.Replace(strVar, "")
                                                        Case "CoOwnersSNo"
                                                            ' The serial column takes the owning property's
                                                            ' HPSNo, not the text of CoOwnersSNo. This ties each
                                                            ' co-owner row to its property.
                                                            sprITR2CoOwnerProp_Sheet1.Cells(inti, 0).Text = HPSNo
                                                        Case "NameCoOwner"
                                                            sprITR2CoOwnerProp_Sheet1.Cells(inti, 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(coOwnersCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(coOwnersCounter).InnerText)
                                                        Case "PAN_CoOwner"
                                                            sprITR2CoOwnerProp_Sheet1.Cells(inti, 2).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(coOwnersCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(coOwnersCounter).InnerText)
                                                        Case "PercentShareProperty"
                                                            ' Like the assessee's share, the co-owner share
                                                            ' becomes a fraction: 25 is stored as 0.25.
                                                            sprITR2CoOwnerProp_Sheet1.Cells(inti, 3).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(coOwnersCounter) Is Nothing, 0, Val(objXmlNode_SubChild.ChildNodes.Item(coOwnersCounter).InnerText) / 100)
                                                    End Select
                                                Next

                                                ' Each CoOwners element produces exactly one row,
                                                ' whatever its child count.
                                                inti = inti + 1
                                            Case "ifLetOut"
                                                ' Y, N and D map to the three occupancy labels in
                                                ' row 6. Any other value leaves the existing text
                                                ' unchanged.
                                                If objXmlNode_SubChild.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let out"
                                                Else
                                                    If objXmlNode_SubChild.InnerText = "N" Then
                                                        sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                                                    Else
                                                        If objXmlNode_SubChild.InnerText = "D" Then
                                                            sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Deemed let out"
                                                        End If
                                                    End If
                                                End If
                                            Case "TenantDetails"
                                                ' The tenant sheet is not resized here. Each
                                                ' TenantDetails element therefore needs an existing
                                                ' row at index intJ, and the property's HPSNo is
                                                ' used as its serial number.
                                                For intSubChildCounter2 = 0 To objXmlNode_SubChild.ChildNodes.Count - 1
                                                    Select Case objXmlNode_SubChild.ChildNodes(intSubChildCounter2).Name.Replace(strVar, "")
                                                        Case "TenantSNo"
                                                            sprTenantDetails_Sheet1.Cells(intJ, 0).Text = HPSNo
                                                        Case "NameofTenant"
                                                            sprTenantDetails_Sheet1.Cells(intJ, 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(intSubChildCounter2) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(intSubChildCounter2).InnerText)
                                                        Case "PANofTenant"
                                                            sprTenantDetails_Sheet1.Cells(intJ, 2).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(intSubChildCounter2) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(intSubChildCounter2).InnerText)
                                                    End Select
                                                Next
                                                ' Like inti, intJ advances once per TenantDetails
                                                ' element and keeps counting across properties.
                                                intJ = intJ + 1
                                            Case "NameofTenant"
                                                ' Tenant name and PAN that appear directly under
                                                ' PropertyDetails go into rows 7 and 8 of the
                                                ' property column, not into the tenant sheet.
                                                sprHouseProperty_Sheet1.Cells(7, i + 1).Text = objXmlNode_SubChild.InnerText
                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, i + 1).Text = objXmlNode_SubChild.InnerText
                                            Case "Rentdetails"
                                                ' Rent figures fill rows 9 to 18 in a fixed mapping.
                                                ' Row 9 is assigned through Value and the rest
                                                ' through Text, so only the annual letable value is
                                                ' set as a cell value rather than as display text.
                                                For intPropertySubChildCounter = 0 To objXmlNode_SubChild.ChildNodes.Count - 1
                                                    Select Case objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter).Name.Replace(strVar, "")
                                                        Case "AnnualLetableValue"
                                                            sprHouseProperty_Sheet1.Cells(9, i + 1).Value = IIf(objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter).InnerText)
                                                        Case "RentNotRealized"
                                                            sprHouseProperty_Sheet1.Cells(10, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter).InnerText)
                                                        Case "LocalTaxes"
                                                            sprHouseProperty_Sheet1.Cells(11, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter).InnerText)
                                                        Case "TotalUnrealizedAndTax"
                                                            sprHouseProperty_Sheet1.Cells(12, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter).InnerText)
                                                        Case "BalanceALV"
                                                            sprHouseProperty_Sheet1.Cells(13, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter).InnerText)
                                                        Case "AnnualOfPropOwned"
                                                            sprHouseProperty_Sheet1.Cells(14, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter).InnerText)
                                                        Case "ThirtyPercentOfBalance"
                                                            sprHouseProperty_Sheet1.Cells(15, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter).InnerText)
                                                        Case "IntOnBorwCap"
                                                            sprHouseProperty_Sheet1.Cells(16, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter).InnerText)
                                                        Case "TotalDeduct"
                                                            sprHouseProperty_Sheet1.Cells(17, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter).InnerText)
                                                        Case "IncomeOfHP"
                                                            sprHouseProperty_Sheet1.Cells(18, i + 1).Text = IIf(objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter) Is Nothing, 0, objXmlNode_SubChild.ChildNodes.Item(intPropertySubChildCounter).InnerText)
                                                    End Select
                                                Next
                                        End Select
                                    End If
                                Next
                            End If
                        ' Schedule-level totals, which sit outside any property, go into the
                        ' form's text boxes as raw text.
                        Case "RentOfEarlierYrSec25AandAA"
                            txtArrearsOfRent.Text = objXmlNode_Child.InnerText
                        Case "TotalIncomeChargeableUnHP"
                            txtHousePropIncome.Text = objXmlNode_Child.InnerText
                    End Select
                End If
            Next
        End If
        ' A synthetic change event for row 0, column 1 makes the sheet's change handler run once
        ' after all cells are filled. It is reached only when the root node was found, because a
        ' missing root exits earlier.
        sprHouseProperty_Change(New Object, New ChangeEventArgs(New SpreadView(sprHouseProperty), 0, 1))
    End Sub


#Region "Scheduel OS "

    ''' <summary>
    ''' Maps an exemption section code to its display text by exact, case-sensitive match. Any code
    ''' not listed, including an empty one, returns an empty string. No return type is declared, so
    ''' the value comes back as Object.
    ''' </summary>
    Private Function GetOtherAllowanceNatureDesc(strCode As String)
        Dim strValue As String = ""
        Select Case strCode
            Case "10(6)"
                strValue = "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc"
            Case "10(7)"
                strValue = "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India"
            Case "10(10)"
                strValue = "Sec 10(10)-Death-cum-retirement gratuity received "
            Case "10(10A)"
                strValue = "Sec 10(10A)-Commuted value of pension received"
            Case "10(10AA)"
                strValue = "Sec 10(10AA)-Earned leave encashment"
            Case "10(10B)"
                strValue = "Sec 10(10B)-Retirement Compensation received"
            Case "10(10C)"
                strValue = "Sec 10(10C)-Amount received on voluntary retirement or termination of service"
            Case "10(10D)"
                strValue = "Sec 10(10D)-Sum received under a life insurance policy including bonus"
            Case "10(11)"
                strValue = "Sec 10(11)-Statuory Provident Fund received"
            Case "10(12)"
                strValue = "Sec 10(12)-Recognised Provident Fund received"
            Case "10(13)"
                strValue = "Sec 10(13)-Approved superannuation fund received"
            Case "10(14)"
                strValue = "Sec 10(14)-Amount received towards the expenditure incurred during performance of duty"
            Case "OTH"
                strValue = "Any Other"
        End Select
        Return strValue
    End Function

#End Region

#Region "Scheduel TDS 16A"
    ''' <summary>
    ''' Runs when a combo in column 0 closes. "S - Self" or an empty choice unlocks column 6 and
    ''' locks columns 7 to 9. "O - Other PAN" does the reverse. Any other text leaves the lock state
    ''' as it was. The light gray background marks locked cells and white marks editable ones.
    ''' </summary>
    Private Sub sprTDS16A_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprTDS16A.ComboCloseUp
        If e.Column = 0 Then
            If sprTDS16A_Sheet1.Cells(e.Row, 0).Text = "S - Self" = True Or sprTDS16A_Sheet1.Cells(e.Row, 0).Text = "" = True Then
                sprTDS16A_Sheet1.Cells(e.Row, 6).Locked = False
                sprTDS16A_Sheet1.Cells(e.Row, 6).BackColor = Color.White
                sprTDS16A_Sheet1.Cells(e.Row, 7).Locked = True
                sprTDS16A_Sheet1.Cells(e.Row, 7).BackColor = Color.FromArgb(224, 224, 224)
                sprTDS16A_Sheet1.Cells(e.Row, 8).Locked = True
                sprTDS16A_Sheet1.Cells(e.Row, 8).BackColor = Color.FromArgb(224, 224, 224)
                sprTDS16A_Sheet1.Cells(e.Row, 9).Locked = True
                sprTDS16A_Sheet1.Cells(e.Row, 9).BackColor = Color.FromArgb(224, 224, 224)
            ElseIf sprTDS16A_Sheet1.Cells(e.Row, 0).Text = "O - Other PAN" = True Then
                sprTDS16A_Sheet1.Cells(e.Row, 6).Locked = True
                sprTDS16A_Sheet1.Cells(e.Row, 6).BackColor = Color.FromArgb(224, 224, 224)
                sprTDS16A_Sheet1.Cells(e.Row, 7).Locked = False
                sprTDS16A_Sheet1.Cells(e.Row, 7).BackColor = Color.White
                sprTDS16A_Sheet1.Cells(e.Row, 8).Locked = False
                sprTDS16A_Sheet1.Cells(e.Row, 8).BackColor = Color.White
                sprTDS16A_Sheet1.Cells(e.Row, 9).Locked = False
                sprTDS16A_Sheet1.Cells(e.Row, 9).BackColor = Color.White
            End If
        End If
    End Sub

    Private Sub sprTDS16A_Enter(sender As Object, e As EventArgs) Handles sprTDS16A.Enter
        ' Focus entering the grid passes it to MaximiseSpread. The Leave handler below passes the
        ' same grid to MinimisedSprad, so the two calls are always made as a pair.
        MaximiseSpread(sprTDS16A)
    End Sub

    Private Sub sprTDS16A_Leave(sender As Object, e As EventArgs) Handles sprTDS16A.Leave
        MinimisedSprad(sprTDS16A)
    End Sub

#End Region

#Region "Scheduel TDS 26QB"
    ''' <summary>
    ''' Same Enter and Leave pairing as the TDS 16A grid, applied to the 26QB grid.
    ''' </summary>
    Private Sub sprTDS26QB_Enter(sender As Object, e As EventArgs) Handles sprTDS26QB.Enter
        MaximiseSpread(sprTDS26QB)
    End Sub

    Private Sub sprTDS26QB_Leave(sender As Object, e As EventArgs) Handles sprTDS26QB.Leave
        MinimisedSprad(sprTDS26QB)
    End Sub

#End Region

#Region "Scheduel TCS"
    ''' <summary>
    ''' The TCS grid uses the same pairing. Adding one handler without the other would leave the
    ''' grid in whatever state the first call set.
    ''' </summary>
    Private Sub sprTCS_Enter(sender As Object, e As EventArgs) Handles sprTCS.Enter
        MaximiseSpread(sprTCS)
    End Sub

    Private Sub sprTCS_Leave(sender As Object, e As EventArgs) Handles sprTCS.Leave
        MinimisedSprad(sprTCS)
    End Sub

#End Region

#Region "Scheduel OS Other"
    ''' <summary>
    ''' The other-sources grid follows the same Enter and Leave pattern.
    ''' </summary>
    Private Sub sprOSOther_Enter(sender As Object, e As EventArgs) Handles sprOSOther.Enter
        MaximiseSpread(sprOSOther)
    End Sub

    Private Sub sprOSOther_Leave(sender As Object, e As EventArgs) Handles sprOSOther.Leave
        MinimisedSprad(sprOSOther)
    End Sub

#End Region

    ''' <summary>
    ''' Recomputes column 14 of the edited row on every edit change. For "O - Other PAN", it is
    ''' column 8 minus column 10. Otherwise, it is column 5 plus column 6 minus column 10. For
    ''' example, 1000 + 200 - 300 gives 900.
    ''' </summary>
    Private Sub sprTDS26QB_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprTDS26QB.EditChange
        If sprTDS26QB_Sheet1.Cells(e.Row, 0).Text = "O - Other PAN" = True Then
            ' Val turns blank or non-numeric cells into 0, so a row with only column 8 filled, say
            ' 500, yields 500.
            sprTDS26QB_Sheet1.Cells(e.Row, 14).Value = (Val(sprTDS26QB_Sheet1.Cells(e.Row, 8).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 10).Value))
        Else
            sprTDS26QB_Sheet1.Cells(e.Row, 14).Value = (Val(sprTDS26QB_Sheet1.Cells(e.Row, 5).Value) + Val(sprTDS26QB_Sheet1.Cells(e.Row, 6).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 10).Value))
        End If
    End Sub

End Class
