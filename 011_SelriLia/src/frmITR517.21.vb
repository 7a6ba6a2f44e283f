' Loads the verification and house-property sections of an XML return held in XmlDoc into this
' form's text boxes and spread sheets. Element names carry the strVar prefix and are looked up
' through nsmgr. ImportVerification_HP first fills the declaration, place and date fields from the
' Verification element. It then walks ScheduleHP, putting each PropertyDetails element into its
' own column of the house-property sheet and appending co-owner and tenant rows to two other
' sheets, each row tagged with that property's HPSNo. Finally it calls the house-property change
' handler once, after everything is written.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Xml


Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    Private Sub ImportVerification_HP()
        ' Errors are suppressed for the whole routine, so a statement that fails on a missing node
        ' is skipped and the import carries on. IIf evaluates both branches, so when a child is
        ' Nothing its InnerText access still raises. The assignment is then skipped and the cell
        ' keeps its earlier content rather than the fallback value.
        On Error Resume Next

        Dim nodes As XmlNode, childnode As XmlNode
        ' The "//" path finds the first element with this prefixed name anywhere in the document;
        ' any later matches are ignored.
        nodes = XmlDoc.SelectSingleNode("//" & strVar & "Verification", nsmgr)

        If Not nodes Is Nothing Then
            If nodes.HasChildNodes Then
                For j As Integer = 0 To nodes.ChildNodes.Count - 1
                    childnode = nodes.ChildNodes(j)
                    If Not childnode Is Nothing Then
                        ' The prefix is stripped so the Case labels can match bare element names.
                        Select Case childnode.Name.Replace(strVar, "")
                            Case "Declaration"
                                ' Declaration children are read by position: full name, father's
                                ' name, PAN, capacity. The XML child order must match this.
                                txtFullName.Text = childnode.ChildNodes(0).InnerText
                                txtFatherName.Text = childnode.ChildNodes(1).InnerText
                                txtVerificationPAN.Text = childnode.ChildNodes(2).InnerText
                                txtCapacity.Text = childnode.ChildNodes(3).InnerText
                            Case "Place"
                                txtFormPlace.Text = childnode.InnerText
                            Case "Date"
                                ' The date is written only when IsDate accepts it, reformatted as
                                ' dd/MM/yyyy for the masked box; otherwise the box is left
                                ' unchanged.
                                If IsDate(childnode.InnerText) = True Then mskFormDate.Text = Format(CDate(childnode.InnerText), "dd/MM/yyyy")
                        End Select
                    End If
                Next
            End If
        End If

        ' These counters live outside the property loop, so rows accumulate across all properties.
        ' For example, two co-owners on the first property and one on the second fill rows 0, 1
        ' and 2.
        Dim l_nRowCnt_JointOwnerProp, l_nRowCnt_TenantDetails As Integer
        l_nRowCnt_JointOwnerProp = 0
        l_nRowCnt_TenantDetails = 0

        nodes = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleHP", nsmgr)

        ' Without ScheduleHP the routine stops here, so no property data is loaded and the change
        ' handler is not called.
        If nodes Is Nothing Then Exit Sub

        If nodes.HasChildNodes Then
            For j As Integer = 0 To nodes.ChildNodes.Count - 1
                childnode = nodes.ChildNodes(j)
                If Not childnode Is Nothing Then
                    Select Case childnode.Name.Replace(strVar, "")
                        Case "PropertyDetails"
                            If childnode.HasChildNodes Then
                                ' Child j goes into column j+1, which leaves column 0 free. For
                                ' example, with ColumnCount 3, j = 2 would target column 3, so
                                ' HPAdvanceNext is called first. j counts every ScheduleHP child,
                                ' not only PropertyDetails, so other elements placed before the
                                ' properties shift the columns.
                                If j >= sprHouseProperty_Sheet1.ColumnCount - 1 Then
                                    HPAdvanceNext()
                                End If

                                Dim subnode As XmlNode
                                ' This is reset for each property, so HPSNo must come before
                                ' CoOwners and TenantDetails inside the property, or those rows
                                ' are tagged 0.
                                Dim l_nGetTenantNameRef As Integer = 0
                                For k As Integer = 0 To childnode.ChildNodes.Count - 1
                                    subnode = childnode.ChildNodes(k)
                                    If Not subnode Is Nothing Then
                                        Select Case subnode.Name.Replace(strVar, "")
                                            Case "HPSNo"
                                                ' The text of the first HPSNo child is converted
                                                ' implicitly to Integer.
                                                l_nGetTenantNameRef = subnode.ChildNodes(0).InnerText
                                            Case "AddressDetail"
                                                ' Rows 0 to 3 hold the address parts; the third
                                                ' child is passed through TPITRMod1.DecodeState
                                                ' before display.
                                                sprHouseProperty_Sheet1.Cells(0, j + 1).Text = IIf(subnode.ChildNodes(0) Is Nothing, 0, subnode.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(1, j + 1).Text = IIf(subnode.ChildNodes(1) Is Nothing, 0, subnode.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(2, j + 1).Text = IIf(subnode.ChildNodes(2) Is Nothing, "", TPITRMod1.DecodeState(subnode.ChildNodes(2).InnerText))
                                                sprHouseProperty_Sheet1.Cells(3, j + 1).Text = IIf(subnode.ChildNodes(3) Is Nothing, 0, subnode.ChildNodes(3).InnerText)
                                            Case "AddressDetailWithZipCode"
                                                sprHouseProperty_Sheet1.Cells(0, j + 1).Text = IIf(subnode.ChildNodes(0) Is Nothing, 0, subnode.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(1, j + 1).Text = IIf(subnode.ChildNodes(1) Is Nothing, 0, subnode.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(2, j + 1).Text = IIf(subnode.ChildNodes(2) Is Nothing, "", TPITRMod1.DecodeState(subnode.ChildNodes(2).InnerText))
                                                ' The zip-code variant skips child 3 and puts child
                                                ' 4 in row 3.
                                                sprHouseProperty_Sheet1.Cells(3, j + 1).Text = IIf(subnode.ChildNodes(4) Is Nothing, 0, subnode.ChildNodes(4).InnerText)
                                            Case "PropCoOwnedFlg"
                                                If subnode.InnerText = "YES" Then
                                                    ' Only the exact text "YES" ticks the co-owned cell;
                                                    ' anything else, including "Yes", clears it.
                                                    sprHouseProperty_Sheet1.Cells(4, j + 1).Value = True
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, j + 1).Value = False
                                                End If
                                            Case "AssessePercentShareProp"
                                                ' The percentage is stored as a fraction, so 50
                                                ' becomes 0.5; Val gives 0 for non-numeric text.
                                                sprHouseProperty_Sheet1.Cells(5, j + 1).Value = Val(subnode.ChildNodes(0).InnerText) / 100

                                            Case "CoOwners"
                                                ' Column 0 links the co-owner row to its property
                                                ' through HPSNo. Child 0 is not read; child 3 is a
                                                ' percentage divided by 100 (for example 25 becomes
                                                ' 0.25).
                                                sprITR2CoOwnerProp_Sheet1.Cells(l_nRowCnt_JointOwnerProp, 0).Text = l_nGetTenantNameRef
                                                sprITR2CoOwnerProp_Sheet1.Cells(l_nRowCnt_JointOwnerProp, 1).Text = IIf(subnode.ChildNodes(1) Is Nothing, 0, subnode.ChildNodes(1).InnerText)
                                                sprITR2CoOwnerProp_Sheet1.Cells(l_nRowCnt_JointOwnerProp, 2).Text = IIf(subnode.ChildNodes(2) Is Nothing, 0, subnode.ChildNodes(2).InnerText)
                                                sprITR2CoOwnerProp_Sheet1.Cells(l_nRowCnt_JointOwnerProp, 3).Text = IIf(subnode.ChildNodes(3) Is Nothing, 0, Val(subnode.ChildNodes(3).InnerText) / 100)
                                                ' Each CoOwners element takes the next free row,
                                                ' whichever property it belongs to.
                                                l_nRowCnt_JointOwnerProp += 1
                                            Case "ifLetOut"
                                                ' Y, N and D map to the three display choices; any
                                                ' other code leaves row 6 unchanged.
                                                If subnode.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, j + 1).Text = "Let out"
                                                ElseIf subnode.InnerText = "N" Then
                                                    sprHouseProperty_Sheet1.Cells(6, j + 1).Text = "Self-Occupied"
                                                ElseIf subnode.InnerText = "D" Then
                                                    sprHouseProperty_Sheet1.Cells(6, j + 1).Text = "Deemed let out"
                                                End If

                                            Case "TenantDetails"
                                                ' Tenant rows follow the same pattern as co-owners:
                                                ' HPSNo in column 0, then children 1 and 2, with
                                                ' child 0 not read.
                                                sprTenantDetails_Sheet1.Cells(l_nRowCnt_TenantDetails, 0).Text = l_nGetTenantNameRef
                                                sprTenantDetails_Sheet1.Cells(l_nRowCnt_TenantDetails, 1).Text = IIf(subnode.ChildNodes(1) Is Nothing, "", subnode.ChildNodes(1).InnerText)
                                                sprTenantDetails_Sheet1.Cells(l_nRowCnt_TenantDetails, 2).Text = IIf(subnode.ChildNodes(2) Is Nothing, "", subnode.ChildNodes(2).InnerText)
                                                l_nRowCnt_TenantDetails += 1
                                            Case "NameofTenant"
                                                ' A tenant name and PAN given directly on the
                                                ' property go into rows 7 and 8 of the property
                                                ' column, separate from the tenant sheet.
                                                sprHouseProperty_Sheet1.Cells(7, j + 1).Text = subnode.InnerText
                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, j + 1).Text = subnode.InnerText
                                            Case "Rentdetails"
                                                ' Ten rent values are read by position into rows 9
                                                ' to 18, each passed through Val so blank or
                                                ' non-numeric text becomes 0. Row 9 is set through
                                                ' Value, the rest through Text.
                                                sprHouseProperty_Sheet1.Cells(9, j + 1).Value = Val(IIf(subnode.ChildNodes(0) Is Nothing, 0, subnode.ChildNodes(0).InnerText))
                                                sprHouseProperty_Sheet1.Cells(10, j + 1).Text = Val(IIf(subnode.ChildNodes(1) Is Nothing, 0, subnode.ChildNodes(1).InnerText))
                                                sprHouseProperty_Sheet1.Cells(11, j + 1).Text = Val(IIf(subnode.ChildNodes(2) Is Nothing, 0, subnode.ChildNodes(2).InnerText))
                                                sprHouseProperty_Sheet1.Cells(12, j + 1).Text = Val(IIf(subnode.ChildNodes(3) Is Nothing, 0, subnode.ChildNodes(3).InnerText))
                                                sprHouseProperty_Sheet1.Cells(13, j + 1).Text = Val(IIf(subnode.ChildNodes(4) Is Nothing, 0, subnode.ChildNodes(4).InnerText))
                                                sprHouseProperty_Sheet1.Cells(14, j + 1).Text = Val(IIf(subnode.ChildNodes(5) Is Nothing, 0, subnode.ChildNodes(5).InnerText))
                                                sprHouseProperty_Sheet1.Cells(15, j + 1).Text = Val(IIf(subnode.ChildNodes(6) Is Nothing, 0, subnode.ChildNodes(6).InnerText))
                                                sprHouseProperty_Sheet1.Cells(16, j + 1).Text = Val(IIf(subnode.ChildNodes(7) Is Nothing, 0, subnode.ChildNodes(7).InnerText))
                                                sprHouseProperty_Sheet1.Cells(17, j + 1).Text = Val(IIf(subnode.ChildNodes(8) Is Nothing, 0, subnode.ChildNodes(8).InnerText))
                                                sprHouseProperty_Sheet1.Cells(18, j + 1).Text = Val(IIf(subnode.ChildNodes(9) Is Nothing, 0, subnode.ChildNodes(9).InnerText))

                                        End Select
                                    End If
                                Next
                            End If
                        Case "RentArearsSec25BAfter30pcDeduct"
                            ' Val turns non-numeric or empty text into 0, which is then shown as
                            ' the box text.
                            txtArrearRent25B.Text = Val(childnode.InnerText)
                        Case "TotalIncomeChargeableUnHP"
                            txtHPTotal.Text = Val(childnode.InnerText)
                    End Select
                End If
            Next

            ' The handler is called once after all properties are written, with a new SpreadView
            ' over sprHouseProperty and row 0, column 1 as the changed cell.
            sprHouseProperty_Change(New Object, New ChangeEventArgs(New SpreadView(sprHouseProperty), 0, 1))

        End If
    End Sub

End Class
