' Fills the form's house-property inputs from an imported XML return. Each property element
' becomes one column of the house-property grid, while its co-owner and tenant entries are
' appended as rows to two separate grids, tagged with the property's serial number. Three totals
' go straight into text boxes. Once the whole schedule is read, the grid's change handler is run
' once on the imported data.
#Region "Imports"
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports System.Xml
#End Region

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

#Region "ITR Import"

#Region "HP"
    Private Sub ImportScheduleHP(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' An error in any statement skips just that statement. If a child node is missing, that
        ' cell or assignment is left unchanged and the import carries on.
        On Error Resume Next
        Dim Node1, Node2 As XmlNode
        Dim iCtr, jCtr As Integer
        iCtr = 0
        jCtr = 0
        ' The search runs anywhere in the document through the namespace manager, with strVar put
        ' in front of the root name. The same strVar is stripped from each child name below, so
        ' the cases match the bare element names.
        Node1 = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If Node1 Is Nothing Then Exit Sub
        If Node1.HasChildNodes = True Then
            ' The column is set by the child's position among all of the root's children, not by a
            ' count of the properties alone. For example, the third child (i = 2) writes to column
            ' 3, and column 0 is never filled here.
            For i = 0 To Node1.ChildNodes.Count - 1
                Node2 = Node1.ChildNodes(i)
                If Not Node2 Is Nothing Then
                    Select Case Node2.Name.Replace(strVar, "")
                        Case "PropertyDetails"
                            If Node2.HasChildNodes Then
                                ' HPAdvanceNext is called before any cell in column i + 1 is
                                ' written, once i reaches the last column index. For example, with
                                ' 3 columns it is first called at i = 2.
                                If i >= sprHouseProperty_Sheet1.ColumnCount - 1 Then
                                    HPAdvanceNext()
                                End If

                                Dim Node3 As XmlNode
                                ' Sno is reset for each property. It only tags co-owner and tenant
                                ' rows that come after HPSNo in the element order; any that come
                                ' before it get 0.
                                Dim Sno As Integer = 0

                                For j = 0 To Node2.ChildNodes.Count - 1
                                    Node3 = Node2.ChildNodes(j)
                                    If Not Node3 Is Nothing Then
                                        Select Case Node3.Name.Replace(strVar, "")
                                            Case "HPSNo"
                                                Sno = Node3.ChildNodes(0).InnerText
                                            Case "AddressDetail"
                                                ' Address fields are read by position: the first
                                                ' four children fill rows 0 to 3. The third one is
                                                ' passed through DecodeState before it is shown.
                                                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = IIf(Node3.ChildNodes(0) Is Nothing, 0, Node3.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = IIf(Node3.ChildNodes(1) Is Nothing, 0, Node3.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = IIf(Node3.ChildNodes(2) Is Nothing, "", DecodeState(Node3.ChildNodes(2).InnerText))
                                                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = IIf(Node3.ChildNodes(3) Is Nothing, 0, Node3.ChildNodes(3).InnerText)
                                            Case "PropCoOwnedFlg"
                                                If Node3.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = True
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = False
                                                End If
                                            Case "AsseseeShareProperty"
                                                ' The share is given as a percentage and stored as a
                                                ' fraction, so 50 becomes 0.5.
                                                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = Val(Node3.ChildNodes(0).InnerText) / 100
                                            Case "CoOwners"
                                                ' jCtr counts co-owners across all properties, so
                                                ' the rows keep accumulating from one property to
                                                ' the next. When jCtr reaches the last row index,
                                                ' one row is added, so a spare row always follows.
                                                ' For example, with RowCount 5, jCtr = 4 raises it
                                                ' to 6.
                                                If jCtr >= sprITR2CoOwnerProp_Sheet1.RowCount - 1 Then
                                                    sprITR2CoOwnerProp_Sheet1.RowCount += 1
                                                End If

                                                sprITR2CoOwnerProp_Sheet1.Cells(jCtr, 0).Text = Sno
                                                ' Child 0 of the co-owner entry is not copied.
                                                ' Children 1 to 3 fill columns 1 to 3, and the last
                                                ' one is converted from a percentage to a fraction.
                                                sprITR2CoOwnerProp_Sheet1.Cells(jCtr, 1).Text = IIf(Node3.ChildNodes(1) Is Nothing, 0, Node3.ChildNodes(1).InnerText)
                                                sprITR2CoOwnerProp_Sheet1.Cells(jCtr, 2).Text = IIf(Node3.ChildNodes(2) Is Nothing, 0, Node3.ChildNodes(2).InnerText)
                                                sprITR2CoOwnerProp_Sheet1.Cells(jCtr, 3).Text = IIf(Node3.ChildNodes(3) Is Nothing, 0, Val(Node3.ChildNodes(3).InnerText) / 100)
                                                jCtr += 1
                                            Case "ifLetOut"
                                                ' The codes Y, N and D map to the three occupancy
                                                ' labels. Any other value leaves row 6 as it was.
                                                If Node3.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let out"
                                                Else
                                                    If Node3.InnerText = "N" Then
                                                        sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                                                    Else
                                                        If Node3.InnerText = "D" Then
                                                            sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Deemed let out"
                                                        End If
                                                    End If
                                                End If
                                            Case "TenantDetails"
                                                ' iCtr counts tenant rows across every property in
                                                ' the same way that jCtr counts co-owner rows.
                                                sprTenantDetails_Sheet1.Cells(iCtr, 0).Text = Sno
                                                sprTenantDetails_Sheet1.Cells(iCtr, 1).Text = IIf(Node3.ChildNodes(1) Is Nothing, 0, Node3.ChildNodes(1).InnerText)
                                                sprTenantDetails_Sheet1.Cells(iCtr, 2).Text = IIf(Node3.ChildNodes(2) Is Nothing, 0, Node3.ChildNodes(2).InnerText)
                                                iCtr += 1
                                            Case "NameofTenant"
                                                sprHouseProperty_Sheet1.Cells(7, i + 1).Text = Node3.InnerText
                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, i + 1).Text = Node3.InnerText
                                            Case "Rentdetails"
                                                ' The ten rent children are copied by position into
                                                ' rows 9 to 18, so the order of the elements decides
                                                ' which row each value lands in.
                                                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = IIf(Node3.ChildNodes(0) Is Nothing, 0, Node3.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(10, i + 1).Text = IIf(Node3.ChildNodes(1) Is Nothing, 0, Node3.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(11, i + 1).Text = IIf(Node3.ChildNodes(2) Is Nothing, 0, Node3.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(12, i + 1).Text = IIf(Node3.ChildNodes(3) Is Nothing, 0, Node3.ChildNodes(3).InnerText)
                                                sprHouseProperty_Sheet1.Cells(13, i + 1).Text = IIf(Node3.ChildNodes(4) Is Nothing, 0, Node3.ChildNodes(4).InnerText)
                                                sprHouseProperty_Sheet1.Cells(14, i + 1).Text = IIf(Node3.ChildNodes(5) Is Nothing, 0, Node3.ChildNodes(5).InnerText)
                                                sprHouseProperty_Sheet1.Cells(15, i + 1).Text = IIf(Node3.ChildNodes(6) Is Nothing, 0, Node3.ChildNodes(6).InnerText)
                                                sprHouseProperty_Sheet1.Cells(16, i + 1).Text = IIf(Node3.ChildNodes(7) Is Nothing, 0, Node3.ChildNodes(7).InnerText)
                                                sprHouseProperty_Sheet1.Cells(17, i + 1).Text = IIf(Node3.ChildNodes(8) Is Nothing, 0, Node3.ChildNodes(8).InnerText)
                                                sprHouseProperty_Sheet1.Cells(18, i + 1).Text = IIf(Node3.ChildNodes(9) Is Nothing, 0, Node3.ChildNodes(9).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' The summary amounts sit directly under the root, outside any property,
                        ' and go to text boxes as plain text.
                        Case "RentOfEarlierYrSec25AandAA"
                            txtRentEarlierYear.Text = Node2.InnerText

                        Case "RentArearsSec25BAfter30pcDeduct"
                            txtArrearsOfRent.Text = Node2.InnerText

                        Case "TotalIncomeChargeableUnHP"
                            txtHousePropIncome.Text = Node2.InnerText
                    End Select
                End If
            Next
        End If
        ' The change handler is called directly with a synthetic event for row 0, column 1, as if
        ' that cell had just been edited. Whatever the handler works out from the grid then runs
        ' on the imported values.
        sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
    End Sub
#End Region

#End Region
End Class
