' Fills the verification fields and the house-property sheets of the form from the XML document
' held in XmlDoc. ImportVerification_HP looks up the Verification and ScheduleHP elements through
' nsmgr, matches each child by its name with strVar removed, and copies values into text boxes and
' spreadsheet cells by each child's fixed position. It relies on XmlDoc, nsmgr and strVar being
' set before it is called. Each PropertyDetails element fills one column of the house-property
' sheet, while co-owner and tenant rows pile up in two separate sheets. Once loading ends, the
' sheet's change handler is called once on the loaded data.
Imports System
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.Net.NetworkInformation
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Xml

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads two sections in order: Verification goes to the declaration text boxes, then
    ''' ScheduleHP goes to the property, co-owner and tenant sheets and the total boxes.
    ''' </summary>
    Private Sub ImportVerification_HP()
        Dim nodeList As XmlNode
        Dim VChldNode As XmlNode
        Dim nodeListHP As XmlNode
        Dim iTypeI As Integer
        Dim iHPsNo, iTenant, iOwner As Integer
        ' With Resume Next, any statement that raises an error is skipped and the next one runs,
        ' so a missing or malformed element leaves its target cell or box unchanged rather than
        ' stopping the import.
        On Error Resume Next
        ' strVar is put in front of the element name in the XPath and removed from child names
        ' before they are matched, so both lookups depend on the same value.
        nodeList = XmlDoc.SelectSingleNode("//" & strVar & "Verification", nsmgr)

        If Not nodeList Is Nothing Then
            If nodeList.HasChildNodes Then
                For iTypeI = 0 To CInt(nodeList.ChildNodes.Count - 1)
                    VChldNode = nodeList.ChildNodes(iTypeI)
                    If Not VChldNode Is Nothing Then
                        Select Case VChldNode.Name.Replace(strVar, "")
                            Case "Declaration"
                                ' Declaration children are read only by position: 0 full name, 1
                                ' father's name, 2 PAN, 3 capacity.
                                txtFullName.Text = VChldNode.ChildNodes(0).InnerText
                                txtFatherName.Text = VChldNode.ChildNodes(1).InnerText
                                txtVerificationPAN.Text = VChldNode.ChildNodes(2).InnerText
                                txtCapacity.Text = VChldNode.ChildNodes(3).InnerText
                            Case "Place"
                                txtFormPlace.Text = VChldNode.InnerText
                            Case "Date"
                                If IsDate(VChldNode.InnerText) Then
                                    ' Only text that IsDate accepts is written, and it is always
                                    ' written as dd/MM/yyyy. Any other value leaves the masked box
                                    ' as it was.
                                    mskFormDate.Text = Format(CDate(VChldNode.InnerText), "dd/MM/yyyy")
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        ' Both counters run across all properties and are never reset per property. If property
        ' one has two co-owners, they fill rows 0 and 1, and the first co-owner of property two
        ' goes to row 2.
        iOwner = 0
        iTenant = 0
        nodeListHP = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleHP", nsmgr)
        If Not nodeListHP Is Nothing Then
            If nodeListHP.HasChildNodes Then
                For iTypeI = 0 To CInt(nodeListHP.ChildNodes.Count - 1)
                    VChldNode = nodeListHP.ChildNodes(iTypeI)
                    If Not VChldNode Is Nothing Then
                        Select Case VChldNode.Name.Replace(strVar, "")
                            Case "PropertyDetails"
                                If VChldNode.HasChildNodes Then
                                    ' The column comes from the element's position among all
                                    ' ScheduleHP children, plus one. The first child (iTypeI 0)
                                    ' writes column 1, and column 0 is never touched.
                                    ' HPAdvanceNext runs once iTypeI reaches ColumnCount - 1,
                                    ' before column iTypeI + 1 is written.
                                    If iTypeI >= sprHouseProperty_Sheet1.ColumnCount - 1 Then HPAdvanceNext()
                                    Dim intHPSChld As Integer
                                    Dim nodeListHPSChld As XmlNode
                                    ' The property number is reset for each PropertyDetails.
                                    ' CoOwners or TenantDetails that come before HPSNo inside the
                                    ' element are stamped with 0.
                                    iHPsNo = 0
                                    For intHPSChld = 0 To CInt(VChldNode.ChildNodes.Count - 1)
                                        nodeListHPSChld = VChldNode.ChildNodes(intHPSChld)
                                        If Not nodeListHPSChld Is Nothing Then
                                            Select Case nodeListHPSChld.Name.Replace(strVar, "")
                                                Case "HPSNo"
                                                    ' The text is converted to Integer on assignment.
                                                    ' Text that cannot convert raises an error, so
                                                    ' iHPsNo stays 0.
                                                    iHPsNo = nodeListHPSChld.ChildNodes(0).InnerText
                                                Case "AddressDetail"
                                                    ' Rows 0 to 3 of the property column take the first
                                                    ' four AddressDetail children in order. Row 2 goes
                                                    ' through TPITRMod1.DecodeState, not the raw text.
                                                    sprHouseProperty_Sheet1.Cells(0, iTypeI + 1).Text = IIf(nodeListHPSChld.ChildNodes(0) Is Nothing, 0, nodeListHPSChld.ChildNodes(0).InnerText)
                                                    sprHouseProperty_Sheet1.Cells(1, iTypeI + 1).Text = IIf(nodeListHPSChld.ChildNodes(1) Is Nothing, 0, nodeListHPSChld.ChildNodes(1).InnerText)
                                                    sprHouseProperty_Sheet1.Cells(2, iTypeI + 1).Text = IIf(nodeListHPSChld.ChildNodes(2) Is Nothing, "", TPITRMod1.DecodeState(nodeListHPSChld.ChildNodes(2).InnerText))
                                                    sprHouseProperty_Sheet1.Cells(3, iTypeI + 1).Text = IIf(nodeListHPSChld.ChildNodes(3) Is Nothing, 0, nodeListHPSChld.ChildNodes(3).InnerText)
                                                Case "PropCoOwnedFlg"
                                                    ' Only the exact text "YES" checks the co-owned
                                                    ' cell. Anything else, including "Yes", clears it.
                                                    If nodeListHPSChld.InnerText = "YES" Then
                                                        sprHouseProperty_Sheet1.Cells(4, iTypeI + 1).Value = True
                                                    Else
                                                        sprHouseProperty_Sheet1.Cells(4, iTypeI + 1).Value = False
                                                    End If
                                                Case "AssessePercentShareProp"
                                                    ' The share is stored as a fraction: "50" becomes
                                                    ' 0.5, and text Val cannot read becomes 0.
                                                    sprHouseProperty_Sheet1.Cells(5, iTypeI + 1).Value = Val(nodeListHPSChld.ChildNodes(0).InnerText) / 100
                                                Case "CoOwners"
                                                    ' Each CoOwners element adds one row keyed by the
                                                    ' current iHPsNo, so rows from several properties
                                                    ' sit in one list and stay apart only by that
                                                    ' number.
                                                    sprITR2CoOwnerProp_Sheet1.Cells(iOwner, 0).Text = iHPsNo
                                                    sprITR2CoOwnerProp_Sheet1.Cells(iOwner, 1).Text = IIf(nodeListHPSChld.ChildNodes(1) Is Nothing, 0, nodeListHPSChld.ChildNodes(1).InnerText)
                                                    sprITR2CoOwnerProp_Sheet1.Cells(iOwner, 2).Text = IIf(nodeListHPSChld.ChildNodes(2) Is Nothing, 0, nodeListHPSChld.ChildNodes(2).InnerText)
                                                    ' The co-owner percentage is divided by 100 like the
                                                    ' assessee share, so "25" is stored as 0.25.
                                                    sprITR2CoOwnerProp_Sheet1.Cells(iOwner, 3).Text = IIf(nodeListHPSChld.ChildNodes(3) Is Nothing, 0, Val(nodeListHPSChld.ChildNodes(3).InnerText) / 100)
                                                    iOwner = iOwner + 1
                                                Case "ifLetOut"
                                                    ' Only Y, N and D are mapped to the three labels.
                                                    ' Any other value leaves row 6 as it was.
                                                    If nodeListHPSChld.InnerText = "Y" Then
                                                        sprHouseProperty_Sheet1.Cells(6, iTypeI + 1).Text = "Let out"
                                                    ElseIf nodeListHPSChld.InnerText = "N" Then
                                                        sprHouseProperty_Sheet1.Cells(6, iTypeI + 1).Text = "Self-Occupied"
                                                    ElseIf nodeListHPSChld.InnerText = "D" Then
                                                        sprHouseProperty_Sheet1.Cells(6, iTypeI + 1).Text = "Deemed let out"
                                                    End If
                                                Case "TenantDetails"
                                                    ' Tenant rows use the same running-row scheme as
                                                    ' co-owners. Child 0 is not read; children 1 and 2
                                                    ' fill columns 1 and 2.
                                                    sprTenantDetails_Sheet1.Cells(iTenant, 0).Text = iHPsNo
                                                    sprTenantDetails_Sheet1.Cells(iTenant, 1).Text = IIf(nodeListHPSChld.ChildNodes(1) Is Nothing, "", nodeListHPSChld.ChildNodes(1).InnerText)
                                                    sprTenantDetails_Sheet1.Cells(iTenant, 2).Text = IIf(nodeListHPSChld.ChildNodes(2) Is Nothing, "", nodeListHPSChld.ChildNodes(2).InnerText)
                                                    iTenant = iTenant + 1
                                                Case "NameofTenant"
                                                    sprHouseProperty_Sheet1.Cells(7, iTypeI + 1).Text = nodeListHPSChld.InnerText
                                                Case "PANofTenant"
                                                    sprHouseProperty_Sheet1.Cells(8, iTypeI + 1).Text = nodeListHPSChld.InnerText
                                                Case "Rentdetails"
                                                    ' The ten Rentdetails children fill rows 9 to 18 in
                                                    ' order, each passed through Val so non-numeric text
                                                    ' becomes 0. Row 9 is set through Value and the
                                                    ' other nine through Text.
                                                    sprHouseProperty_Sheet1.Cells(9, iTypeI + 1).Value = Val(IIf(nodeListHPSChld.ChildNodes(0) Is Nothing, 0, nodeListHPSChld.ChildNodes(0).InnerText))
                                                    sprHouseProperty_Sheet1.Cells(10, iTypeI + 1).Text = Val(IIf(nodeListHPSChld.ChildNodes(1) Is Nothing, 0, nodeListHPSChld.ChildNodes(1).InnerText))
                                                    sprHouseProperty_Sheet1.Cells(11, iTypeI + 1).Text = Val(IIf(nodeListHPSChld.ChildNodes(2) Is Nothing, 0, nodeListHPSChld.ChildNodes(2).InnerText))
                                                    sprHouseProperty_Sheet1.Cells(12, iTypeI + 1).Text = Val(IIf(nodeListHPSChld.ChildNodes(3) Is Nothing, 0, nodeListHPSChld.ChildNodes(3).InnerText))
                                                    sprHouseProperty_Sheet1.Cells(13, iTypeI + 1).Text = Val(IIf(nodeListHPSChld.ChildNodes(4) Is Nothing, 0, nodeListHPSChld.ChildNodes(4).InnerText))
                                                    sprHouseProperty_Sheet1.Cells(14, iTypeI + 1).Text = Val(IIf(nodeListHPSChld.ChildNodes(5) Is Nothing, 0, nodeListHPSChld.ChildNodes(5).InnerText))
                                                    sprHouseProperty_Sheet1.Cells(15, iTypeI + 1).Text = Val(IIf(nodeListHPSChld.ChildNodes(6) Is Nothing, 0, nodeListHPSChld.ChildNodes(6).InnerText))
                                                    sprHouseProperty_Sheet1.Cells(16, iTypeI + 1).Text = Val(IIf(nodeListHPSChld.ChildNodes(7) Is Nothing, 0, nodeListHPSChld.ChildNodes(7).InnerText))
                                                    sprHouseProperty_Sheet1.Cells(17, iTypeI + 1).Text = Val(IIf(nodeListHPSChld.ChildNodes(8) Is Nothing, 0, nodeListHPSChld.ChildNodes(8).InnerText))
                                                    sprHouseProperty_Sheet1.Cells(18, iTypeI + 1).Text = Val(IIf(nodeListHPSChld.ChildNodes(9) Is Nothing, 0, nodeListHPSChld.ChildNodes(9).InnerText))
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "RentOfEarlierYrSec25AandAA"
                                ' These three totals are direct children of ScheduleHP, not of a
                                ' property. They are written through Val, so "12,000" becomes 12
                                ' because Val stops at the comma.
                                txtRentEalier25A.Text = Val(VChldNode.InnerText)
                            Case "RentArearsSec25BAfter30pcDeduct"
                                txtArrearRent25B.Text = Val(VChldNode.InnerText)
                            Case "TotalIncomeChargeableUnHP"
                                txtHPTotal.Text = Val(VChldNode.InnerText)
                        End Select
                    End If
                Next
                ' The change handler is called once by hand, with a made-up event for row 0,
                ' column 1. This runs its handling on the data just loaded and only happens when
                ' ScheduleHP has child nodes.
                sprHouseProperty_Change(New Object(), New ChangeEventArgs(New SpreadView(sprHouseProperty), 0, 1))
            End If
        End If
    End Sub

End Class
