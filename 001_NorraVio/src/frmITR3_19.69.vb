' Loads the house-property schedule of an XML return into this form's grids, turns exemption
' section codes into descriptions, and handles focus, edit and click events for several grids.
' ImportScheduleHP finds the schedule node, writes one column of the house-property sheet per
' property, and appends co-owner and tenant rows to their own sheets. It then writes two totals to
' text boxes and calls the house-property change handler so derived figures are recalculated. The
' TDS grids recalculate column 14 of a row as it is edited. Enter and Leave resize some grids, and
' MouseDown handlers record the clicked grid in the shared activeSpread field.
Option Explicit On

Imports System.Runtime.InteropServices.Runtime
Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread.CellType

Imports System.Data.SqlClient
Imports ElvaTec
Imports System.Runtime.InteropServices

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Linq
Imports System.Xml

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is a prefix that is put in front of RootNodeName in the XPath and removed from every
    ''' child name before matching. For example, strVar "p:" with RootNodeName "ScheduleHP" searches
    ''' "//p:ScheduleHP" and matches "p:PropertyDetails" as "PropertyDetails".
    ''' </summary>
    Private Sub ImportScheduleHP(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' Any failing statement is skipped and the import carries on with the next one, so a
        ' missing child, a bad index or a bad conversion leaves that cell unchanged and raises no
        ' error.
        On Error Resume Next
        ' These counters give the next row to write in the co-owner and tenant sheets. They are
        ' set once per call and are not reset per property, so rows from all properties pile up
        ' one after another.
        Dim CountCoOwner As Integer
        Dim CountTenant As Integer

        Dim Child As Xml.XmlNode
        Dim ChildNode As Xml.XmlNode
        CountCoOwner = 0
        CountTenant = 0
        ' SelectSingleNode returns the first match anywhere in the document. If there is none, the
        ' method returns before the recalculation call at the end.
        Child = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If Child Is Nothing Then
            Exit Sub
        End If

        If Child.HasChildNodes Then
            ' k counts every child of the schedule node, not only PropertyDetails, and property
            ' data goes to column k + 1. With children [PropertyDetails, PropertyDetails,
            ' RentOfEarlierYrSec25AandAA], the two properties fill columns 1 and 2.
            For k As Integer = 0 To Child.ChildNodes.Count - 1
                ChildNode = Child.ChildNodes(k)
                If ChildNode IsNot Nothing Then

                    ' Replace removes strVar wherever it appears in the name, not only at the
                    ' start.
                    Select Case ChildNode.Name.Replace(strVar, "")

                        Case "PropertyDetails"
                            If ChildNode.HasChildNodes Then
                                ' Column k + 1 is about to be written, and when k = ColumnCount -
                                ' 1 that index equals ColumnCount. HPAdvanceNext is called first
                                ' in that case. With 3 columns, k = 2 triggers the call.
                                If k >= sprHouseProperty_Sheet1.ColumnCount - 1 Then
                                    HPAdvanceNext()

                                End If

                                Dim ThirdNode As Xml.XmlNode
                                Dim AddInnerCount As Integer
                                ' AddInnerCount holds the current property's serial and is reset
                                ' for each property. Co-owner and tenant rows take their serial
                                ' from it, so HPSNo must come before CoOwners or TenantDetails in
                                ' the XML, or those rows get 0.
                                AddInnerCount = 0
                                For II As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ThirdNode = ChildNode.ChildNodes(II)
                                    If ThirdNode IsNot Nothing Then

                                        Select Case ThirdNode.Name.Replace(strVar, "")


                                            Case "HPSNo"
                                                AddInnerCount = ThirdNode.ChildNodes(0).InnerText

                                            Case "AddressDetailWithZipCode"
                                                ' Address parts go to fixed rows of the property's
                                                ' column: rows 0 to 3 for detail, city, state and
                                                ' PIN, row 20 for country, and row 21 for ZIP.
                                                For I1 As Integer = 0 To ThirdNode.ChildNodes.Count - 1
                                                    Select Case ThirdNode.ChildNodes(I1).Name.Replace(strVar, "")
                                                        Case "AddrDetail"
                                                            sprHouseProperty_Sheet1.Cells(0, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)

                                                        Case "CityOrTownOrDistrict"
                                                            sprHouseProperty_Sheet1.Cells(1, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)

                                                        Case "StateCode"
                                                            ' The state code is run through DecodeState before
                                                            ' it is shown, while the other address parts are
                                                            ' copied as they are.
                                                            sprHouseProperty_Sheet1.Cells(2, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, "", DecodeState(ThirdNode.ChildNodes(I1).InnerText))

                                                        Case "PinCode"
                                                            sprHouseProperty_Sheet1.Cells(3, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)

                                                        Case "CountryCode"
                                                            ' Row 20 gets the country name and the code joined
                                                            ' by a hyphen. Code "X" gives GetCountryName("X") &
                                                            ' "-X".
                                                            sprHouseProperty_Sheet1.Cells(20, k + 1).Text = GetCountryName(ThirdNode.ChildNodes(I1).InnerText).ToString & "-" & ThirdNode.ChildNodes(I1).InnerText.ToString
                                                        Case "ZipCode"
                                                            sprHouseProperty_Sheet1.Cells(21, k + 1).Text = ThirdNode.ChildNodes(I1).InnerText
                                                    End Select
                                                Next

                                            Case "PropCoOwnedFlg"
                                                ' Only the exact text "YES" ticks row 4. Any other
                                                ' text, including "yes" or an empty value, sets it
                                                ' to False.
                                                If ThirdNode.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, k + 1).Value = True
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, k + 1).Value = False
                                                End If

                                            Case "PropertyOwnerOther"
                                                sprHouseProperty_Sheet1.Cells(23, k + 1).Value = ThirdNode.ChildNodes(0).InnerText

                                            Case "AsseseeShareProperty"
                                                ' The share is stored as a fraction: "50" becomes
                                                ' 0.5. Val turns non-numeric text into 0.
                                                sprHouseProperty_Sheet1.Cells(5, k + 1).Value = Val(ThirdNode.ChildNodes(0).InnerText) / 100

                                            Case "CoOwners"

                                                ' The sheet grows by one row once the counter
                                                ' reaches RowCount - 1, so a spare row stays after
                                                ' the one being written. With RowCount 3 and
                                                ' CountCoOwner 2, RowCount becomes 4 before row 2 is
                                                ' filled.
                                                If CountCoOwner >= sprITR2CoOwnerProp_Sheet1.RowCount - 1 Then
                                                    With sprITR2CoOwnerProp_Sheet1
                                                        .RowCount += 1
                                                    End With

                                                End If

                                                For I1 As Integer = 0 To ThirdNode.ChildNodes.Count - 1
                                                    Select Case ThirdNode.ChildNodes(I1).Name.Replace(strVar, "")

                                                        Case "CoOwnersSNo"
                                                            ' The serial column gets the property's serial, not
                                                            ' a per-owner number, so every co-owner of one
                                                            ' property shows the same value.
                                                            sprITR2CoOwnerProp_Sheet1.Cells(CountCoOwner, 0).Text = AddInnerCount

                                                        Case "NameCoOwner"
                                                            sprITR2CoOwnerProp_Sheet1.Cells(CountCoOwner, 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)

                                                        Case "PAN_CoOwner"
                                                            sprITR2CoOwnerProp_Sheet1.Cells(CountCoOwner, 2).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)

                                                        Case "PercentShareProperty"
                                                            ' The percentage is divided by 100 in the same way
                                                            ' as the assessee's share in row 5.
                                                            sprITR2CoOwnerProp_Sheet1.Cells(CountCoOwner, 3).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, Val(ThirdNode.ChildNodes(I1).InnerText) / 100)

                                                    End Select
                                                Next

                                                ' The counter moves on once per CoOwners element,
                                                ' even if none of its children matched.
                                                CountCoOwner = CountCoOwner + 1

                                            Case "ifLetOut"
                                                ' Y, N and D map to the three occupancy texts in row
                                                ' 6. Any other value leaves the cell as it was.
                                                If ThirdNode.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, k + 1).Text = "Let out"
                                                ElseIf ThirdNode.InnerText = "N" Then
                                                    sprHouseProperty_Sheet1.Cells(6, k + 1).Text = "Self-Occupied"
                                                ElseIf ThirdNode.InnerText = "D" Then
                                                    sprHouseProperty_Sheet1.Cells(6, k + 1).Text = "Deemed let out"
                                                End If
                                            Case "TenantDetails"

                                                ' Tenant rows use CountTenant and the property
                                                ' serial in the same way as co-owner rows, but
                                                ' nothing here adds rows to the tenant sheet.
                                                For I1 As Integer = 0 To ThirdNode.ChildNodes.Count - 1
                                                    Select Case ThirdNode.ChildNodes(I1).Name.Replace(strVar, "")
                                                        Case "TenantSNo"
                                                            sprTenantDetails_Sheet1.Cells(CountTenant, 0).Text = AddInnerCount
                                                        Case "NameofTenant"
                                                            sprTenantDetails_Sheet1.Cells(CountTenant, 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)

                                                        Case "PANofTenant"
                                                            sprTenantDetails_Sheet1.Cells(CountTenant, 2).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)

                                                    End Select
                                                Next

                                                CountTenant = CountTenant + 1
                                            ' NameofTenant and PANofTenant placed directly under
                                            ' PropertyDetails go to rows 7 and 8 of the property's
                                            ' column. They are separate from the entries in the
                                            ' tenant sheet.
                                            Case "NameofTenant"
                                                sprHouseProperty_Sheet1.Cells(7, k + 1).Text = ThirdNode.InnerText

                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, k + 1).Text = ThirdNode.InnerText

                                            Case "Rentdetails"
                                                ' Rent figures fill rows 9 to 17 and row 19 of the
                                                ' property's column; this loop never writes row 18.
                                                ' Only row 9 is set through Value, and the other
                                                ' rows are set through Text.
                                                For I1 As Integer = 0 To ThirdNode.ChildNodes.Count - 1
                                                    Select Case ThirdNode.ChildNodes(I1).Name.Replace(strVar, "")
                                                        Case "AnnualLetableValue"
                                                            sprHouseProperty_Sheet1.Cells(9, k + 1).Value = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)

                                                        Case "RentNotRealized"
                                                            sprHouseProperty_Sheet1.Cells(10, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)
                                                        Case "LocalTaxes"
                                                            sprHouseProperty_Sheet1.Cells(11, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)
                                                        Case "TotalUnrealizedAndTax"
                                                            sprHouseProperty_Sheet1.Cells(12, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)
                                                        Case "BalanceALV"
                                                            sprHouseProperty_Sheet1.Cells(13, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)
                                                        Case "AnnualOfPropOwned"
                                                            sprHouseProperty_Sheet1.Cells(14, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)
                                                        Case "ThirtyPercentOfBalance"
                                                            sprHouseProperty_Sheet1.Cells(15, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)
                                                        Case "IntOnBorwCap"
                                                            sprHouseProperty_Sheet1.Cells(16, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)
                                                        Case "TotalDeduct"
                                                            sprHouseProperty_Sheet1.Cells(17, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)
                                                        Case "IncomeOfHP"
                                                            sprHouseProperty_Sheet1.Cells(19, k + 1).Text = IIf(ThirdNode.ChildNodes(I1) Is Nothing, 0, ThirdNode.ChildNodes(I1).InnerText)
                                                    End Select
                                                Next

                                        End Select
                                    End If
                                Next
                            End If
                        ' These two totals sit directly under the schedule node, not inside a
                        ' property, and are copied as they are into the text boxes.
                        Case "RentOfEarlierYrSec25AandAA"
                            txtHPPassInc.Text = ChildNode.InnerText
                        Case "TotalIncomeChargeableUnHP"
                            txtHousePropIncome.Text = ChildNode.InnerText
                    End Select
                End If
            Next

        End If

        ' The change handler is called directly with a made-up event for row 0, column 1 of the
        ' house-property grid, so figures that depend on the imported cells are recalculated. This
        ' runs whenever the schedule node exists, even if it had no PropertyDetails.
        sprHouseProperty_Change(New Object, New ChangeEventArgs(New SpreadView(sprHouseProperty), 0, 1))

    End Sub


    ''' <summary>
    ''' Maps an exemption section code to its display text by exact match. Any code not listed,
    ''' including an empty string, returns an empty string. No return type is declared, so the
    ''' result comes back as Object.
    ''' </summary>
    Private Function GetOtherAllowanceNatureDesc(ByVal strCode As String)
        Dim mStrData As String = ""
        Select Case strCode
            Case "10(6)"
                mStrData = "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc"
            Case "10(7)"
                mStrData = "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India"
            Case "10(10)"
                mStrData = "Sec 10(10)-Death-cum-retirement gratuity received "
            Case "10(10A)"
                mStrData = "Sec 10(10A)-Commuted value of pension received"
            Case "10(10AA)"
                mStrData = "Sec 10(10AA)-Earned leave encashment"
            Case "10(10B)"
                mStrData = "Sec 10(10B)-Retirement Compensation received"
            Case "10(10C)"
                mStrData = "Sec 10(10C)-Amount received on voluntary retirement or termination of service"
            Case "10(10D)"
                mStrData = "Sec 10(10D)-Sum received under a life insurance policy including bonus"
            Case "10(11)"
                mStrData = "Sec 10(11)-Statuory Provident Fund received"
            Case "10(12)"
                mStrData = "Sec 10(12)-Recognised Provident Fund received"
            Case "10(13)"
                mStrData = "Sec 10(13)-Approved superannuation fund received"
            Case "10(14)"
                mStrData = "Sec 10(14)-Amount received towards the expenditure incurred during performance of duty"
            Case "OTH"
                mStrData = "Any Other"
        End Select
        Return mStrData
    End Function

    ''' <summary>
    ''' Each Enter and Leave pair enlarges the grid through MaximiseSpread when it gains focus and
    ''' shrinks it through MinimisedSprad when focus leaves.
    ''' </summary>
    Private Sub sprTDS16A_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTDS16A.Enter
        MaximiseSpread(sprTDS16A)
    End Sub

    Private Sub sprTDS16A_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTDS16A.Leave
        MinimisedSprad(sprTDS16A)
    End Sub

    Private Sub sprTDS26QB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTDS26QB.Enter
        MaximiseSpread(sprTDS26QB)
    End Sub

    Private Sub sprTDS26QB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTDS26QB.Leave
        MinimisedSprad(sprTDS26QB)
    End Sub

    Private Sub sprTCS_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTCS.Enter
        MaximiseSpread(sprTCS)
    End Sub

    Private Sub sprTCS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTCS.Leave
        MinimisedSprad(sprTCS)
    End Sub

    ''' <summary>
    ''' Recalculates column 14 of the row being edited. For an "O - Other PAN" row it is column 7
    ''' minus column 8; for other rows it is column 4 plus column 5 minus column 8. For example,
    ''' 1000 + 200 - 300 gives 900. Val counts empty cells as 0.
    ''' </summary>
    Private Sub sprTDS26QB_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS26QB.EditChange

        If sprTDS26QB_Sheet1.Cells(e.Row, 0).Text = "O - Other PAN" Then
            sprTDS26QB_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS26QB_Sheet1.Cells(e.Row, 7).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 8).Value)
        Else
            sprTDS26QB_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS26QB_Sheet1.Cells(e.Row, 4).Value) + Val(sprTDS26QB_Sheet1.Cells(e.Row, 5).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 8).Value)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same two formulas as the 26QB grid, applied to the 16A grid.
    ''' </summary>
    Private Sub sprTDS16A_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS16A.EditChange

        If sprTDS16A_Sheet1.Cells(e.Row, 0).Text = "O - Other PAN" Then
            sprTDS16A_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS16A_Sheet1.Cells(e.Row, 7).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 8).Value)
        Else
            sprTDS16A_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS16A_Sheet1.Cells(e.Row, 4).Value) + Val(sprTDS16A_Sheet1.Cells(e.Row, 5).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 8).Value)
        End If


    End Sub

    ''' <summary>
    ''' The MouseDown handlers store the clicked grid in the form-level activeSpread field, which
    ''' holds the grid most recently clicked.
    ''' </summary>
    Private Sub sprOtherExemptDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOtherExemptDetails.MouseDown
        activeSpread = sprOtherExemptDetails
    End Sub

    Private Sub sprOtherAllowanceDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOtherAllowanceDetails.MouseDown
        activeSpread = sprOtherAllowanceDetails
    End Sub

    Private Sub spr80RA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80RA.MouseDown
        activeSpread = spr80RA
    End Sub

End Class
