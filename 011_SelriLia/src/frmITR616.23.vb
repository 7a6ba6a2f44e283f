' Copies two sections of an XML return into this form's controls. One section is the
' house-property schedule, which goes into spreadsheet grids and text boxes; the other is the
' verification block. Each routine finds a root element from a prefix plus a name, walks its
' direct children, and picks a branch by the child's name with the prefix removed. Property
' details fill one column each of the property sheet, while co-owner and tenant entries append
' rows to their own sheets, tagged with the property's serial number. Both routines use On Error
' Resume Next, so a missing child or a failed conversion skips only that statement.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Xml
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is removed from each element name with Replace before matching, so with strVar "x:"
    ''' an element named "x:PropertyDetails" matches the case "PropertyDetails".
    ''' </summary>
    Private Sub ImportScheduleHP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any failing statement is skipped and its cell keeps whatever it held before. Examples
        ' are ChildNodes(n) returning Nothing before .InnerText, or CDbl on empty text.
        On Error Resume Next
        Dim elmRoot As XmlNode
        ' The leading "//" searches the whole document, and only the first matching element is
        ' imported.
        elmRoot = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' These row counters are declared once per call, not once per property. Co-owner and
        ' tenant rows from all properties therefore stack one after another in their sheets.
        Dim intRow As Integer = 0
        Dim intTenantRow As Integer = 0
        If elmRoot Is Nothing Then Exit Sub
        If elmRoot.HasChildNodes Then
            Dim nodeBS As XmlNode
            For intIndex As Integer = 0 To elmRoot.ChildNodes.Count - 1
                nodeBS = elmRoot.ChildNodes(intIndex)
                If Not nodeBS Is Nothing Then
                    Select Case nodeBS.Name.Replace(strVar, "")
                        Case "PropertyDetails"
                            ' A property found at child position intIndex is written to column
                            ' intIndex + 1. The position counts every child of the root, not just
                            ' PropertyDetails elements. With 3 columns, intIndex 2 reaches
                            ' ColumnCount - 1, so HPAdvanceNext is called before any cell in
                            ' column 3 is written.
                            If Not intIndex < sprHouseProperty_Sheet1.ColumnCount - 1 Then HPAdvanceNext()
                            If nodeBS.HasChildNodes Then
                                Dim nodeHP As XmlNode
                                ' This resets for each property and is set only by HPSNo. Co-owner
                                ' or tenant entries that come before HPSNo in the XML are tagged
                                ' 0.
                                Dim intPRowIndex As Integer = 0
                                For i As Integer = 0 To nodeBS.ChildNodes.Count - 1
                                    nodeHP = nodeBS.ChildNodes(i)
                                    If Not nodeHP Is Nothing Then
                                        Select Case nodeHP.Name.Replace(strVar, "")
                                            Case "HPSNo"
                                                ' The text converts to Integer implicitly because
                                                ' Option Strict is Off; non-numeric text fails and
                                                ' leaves the previous value.
                                                intPRowIndex = nodeHP.ChildNodes(0).InnerText
                                            Case "AddressDetail"
                                                sprHouseProperty_Sheet1.Cells(0, intIndex + 1).Text = nodeHP.ChildNodes(0).InnerText
                                                sprHouseProperty_Sheet1.Cells(1, intIndex + 1).Text = nodeHP.ChildNodes(1).InnerText
                                                ' The third child is passed through DecodeState
                                                ' before display; the other address parts are copied
                                                ' as they are.
                                                sprHouseProperty_Sheet1.Cells(2, intIndex + 1).Text = DecodeState(nodeHP.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(3, intIndex + 1).Text = nodeHP.ChildNodes(3).InnerText
                                            ' Child positions differ from AddressDetail: child 4
                                            ' goes to row 3, and children 3 and 5 go to rows 19
                                            ' and 20.
                                            Case "AddressDetailWithZipCode"
                                                sprHouseProperty_Sheet1.Cells(0, intIndex + 1).Text = nodeHP.ChildNodes(0).InnerText
                                                sprHouseProperty_Sheet1.Cells(1, intIndex + 1).Text = nodeHP.ChildNodes(1).InnerText
                                                sprHouseProperty_Sheet1.Cells(2, intIndex + 1).Text = DecodeState(nodeHP.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(3, intIndex + 1).Text = nodeHP.ChildNodes(4).InnerText
                                                sprHouseProperty_Sheet1.Cells(19, intIndex + 1).Value = nodeHP.ChildNodes(3).InnerText
                                                sprHouseProperty_Sheet1.Cells(20, intIndex + 1).Value = nodeHP.ChildNodes(5).InnerText
                                            Case "PropCoOwnedFlg"
                                                ' Only the exact text "YES" checks the box; "Yes",
                                                ' "Y" or empty all store False.
                                                If nodeHP.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, intIndex + 1).Value = True
                                                Else : sprHouseProperty_Sheet1.Cells(4, intIndex + 1).Value = False
                                                End If
                                            Case "AssessePercentShareProp"
                                                ' The XML holds a percentage and the cell stores a
                                                ' fraction, so "50" becomes 0.5.
                                                sprHouseProperty_Sheet1.Cells(5, intIndex + 1).Value = CDbl(nodeHP.ChildNodes(0).InnerText) / 100
                                            Case "CoOwners"
                                                ' Each CoOwners element adds one row, with the
                                                ' property's serial number in column 0 linking it
                                                ' back to its property column.
                                                sprITR2CoOwnerProp_Sheet1.Cells(intRow, 0).Text = intPRowIndex
                                                sprITR2CoOwnerProp_Sheet1.Cells(intRow, 1).Text = nodeHP.ChildNodes(1).InnerText
                                                sprITR2CoOwnerProp_Sheet1.Cells(intRow, 2).Text = nodeHP.ChildNodes(2).InnerText
                                                ' The share is divided by 100 as well, so "25" is
                                                ' stored as 0.25, converted to text.
                                                sprITR2CoOwnerProp_Sheet1.Cells(intRow, 3).Text = CDbl(nodeHP.ChildNodes(3).InnerText) / 100
                                                intRow = intRow + 1
                                            Case "ifLetOut"
                                                ' Only the codes Y, N and D are mapped; any other
                                                ' value leaves the cell's earlier text in place.
                                                If nodeHP.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, intIndex + 1).Text = "Let out"
                                                Else
                                                    If nodeHP.InnerText = "N" Then
                                                        sprHouseProperty_Sheet1.Cells(6, intIndex + 1).Text = "Self-Occupied"
                                                    Else
                                                        If nodeHP.InnerText = "D" Then
                                                            sprHouseProperty_Sheet1.Cells(6, intIndex + 1).Text = "Deemed let out"
                                                        End If
                                                    End If
                                                End If
                                            ' Tenant rows follow the same pattern as co-owner
                                            ' rows, using their own running counter.
                                            Case "TenantDetails"
                                                sprTenantDetails_Sheet1.Cells(intTenantRow, 0).Text = intPRowIndex
                                                ' The explicit Nothing check stores an empty string
                                                ' when the child is missing, so the missing child
                                                ' raises no error.
                                                sprTenantDetails_Sheet1.Cells(intTenantRow, 1).Text = If(nodeHP.ChildNodes(1) Is Nothing, "", nodeHP.ChildNodes(1).InnerText)
                                                sprTenantDetails_Sheet1.Cells(intTenantRow, 2).Text = If(nodeHP.ChildNodes(2) Is Nothing, "", nodeHP.ChildNodes(2).InnerText)
                                                intTenantRow = intTenantRow + 1
                                            Case "NameofTenant"
                                                sprHouseProperty_Sheet1.Cells(7, intIndex + 1).Text = nodeHP.InnerText
                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, intIndex + 1).Text = nodeHP.InnerText
                                            Case "Rentdetails"
                                                ' Val returns 0 for non-numeric text and reads
                                                ' leading digits, so "12abc" gives 12, where CDbl
                                                ' would fail. Ten positional children map to rows 9
                                                ' through 18.
                                                sprHouseProperty_Sheet1.Cells(9, intIndex + 1).Value = Val(nodeHP.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(10, intIndex + 1).Value = Val(nodeHP.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(11, intIndex + 1).Value = Val(nodeHP.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(12, intIndex + 1).Value = Val(nodeHP.ChildNodes(3).InnerText)
                                                sprHouseProperty_Sheet1.Cells(13, intIndex + 1).Value = Val(nodeHP.ChildNodes(4).InnerText)
                                                sprHouseProperty_Sheet1.Cells(14, intIndex + 1).Value = Val(nodeHP.ChildNodes(5).InnerText)
                                                sprHouseProperty_Sheet1.Cells(15, intIndex + 1).Value = Val(nodeHP.ChildNodes(6).InnerText)
                                                sprHouseProperty_Sheet1.Cells(16, intIndex + 1).Value = Val(nodeHP.ChildNodes(7).InnerText)
                                                sprHouseProperty_Sheet1.Cells(17, intIndex + 1).Value = Val(nodeHP.ChildNodes(8).InnerText)
                                                sprHouseProperty_Sheet1.Cells(18, intIndex + 1).Value = Val(nodeHP.ChildNodes(9).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "RentOfEarlierYrSec25AandAA"
                            ' These two totals are copied as raw text with no numeric check.
                            txtRentEarlierYear.Text = nodeBS.InnerText
                        Case "TotalIncomeChargeableUnHP"
                            txtHousePropIncome.Text = nodeBS.InnerText
                    End Select
                End If
            Next
        End If
        ' This runs whenever the root element was found, even if it had no children. It calls the
        ' sheet's change handler directly with row 0, column 1, so the handler's logic runs once
        ' after all cells are filled.
        sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
    End Sub

    ''' <summary>
    ''' This walks the verification root the same way, mapping each child to fixed text boxes on the
    ''' form.
    ''' </summary>
    Private Sub ImportVerification(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim elmRoot As XmlNode
        elmRoot = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If elmRoot Is Nothing Then Exit Sub
        If elmRoot.HasChildNodes Then
            Dim nodeBS As XmlNode
            For intIndex As Integer = 0 To elmRoot.ChildNodes.Count - 1
                nodeBS = elmRoot.ChildNodes(intIndex)
                If Not nodeBS Is Nothing Then
                    Select Case nodeBS.Name.Replace(strVar, "")
                        Case "Declaration"
                            ' The children are read by position (name, father's name, PAN,
                            ' designation), so a reordered or shorter Declaration fills boxes
                            ' wrongly or stops at the first missing child.
                            txtFullName.Text = nodeBS.ChildNodes(0).InnerText
                            txtFatherName.Text = nodeBS.ChildNodes(1).InnerText
                            txtVerificationPAN.Text = nodeBS.ChildNodes(2).InnerText
                            txtDesignation.Text = nodeBS.ChildNodes(3).InnerText
                        Case "Place"
                            txtFormPlace.Text = nodeBS.InnerText
                        Case "Date"
                            ' IsDate protects CDate, so text that cannot be parsed leaves the mask
                            ' unchanged. A valid date is rewritten as day/month/year with
                            ' two-digit day and month.
                            If IsDate(nodeBS.InnerText) Then mskFormDate.Text = CDate(nodeBS.InnerText).ToString("dd/MM/yyyy")
                    End Select
                End If
            Next
        End If
    End Sub
End Class
