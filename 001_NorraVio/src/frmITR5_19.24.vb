' Loads the verification block and the house-property schedule of an imported return XML into this
' form's controls. Nodes are looked up in the shared XmlDoc through nsmgr, and the prefix strVar
' is stripped from element names before they are matched, so both must be set before the import
' runs. Each PropertyDetails element fills one column of the house-property sheet. Co-owner and
' tenant entries are appended as rows of their own sheets, tagged with the property's serial
' number. When the schedule is read, the sheet's change handler is called once on the loaded data.
Imports System.Math
Imports Microsoft.Office.Interop
Imports ElvaTec
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the declaration fields first, then the schedule. A missing Verification node only
    ''' skips the first part, while a missing ScheduleHP node ends the method.
    ''' </summary>
    Private Sub ImportVerification_HP()
        ' Any statement that throws, such as indexing a child node that is absent, is skipped and
        ' execution moves on, so the control it targeted keeps whatever it held before.
        On Error Resume Next
        Dim typNode As Xml.XmlNode
        Dim i, j As Integer
        Dim verfNode As Xml.XmlNode
        Dim m, n As Integer
        typNode = XmlDoc.SelectSingleNode("//" & strVar & "Verification", nsmgr)
        If typNode Is Nothing Then
        Else
            If typNode.HasChildNodes Then
                For m = 0 To typNode.ChildNodes.Count - 1
                    verfNode = typNode.ChildNodes(m)
                    If Not verfNode Is Nothing Then
                        ' Removing strVar lets one Case label match the element with or without
                        ' the namespace prefix.
                        Select Case verfNode.Name.Replace(strVar, "")
                            Case "Declaration"
                                ' Declaration children are read by position, not by name: 0 is the
                                ' name, 1 the father's name, 2 the PAN and 3 the capacity code.
                                Me.txtFullName.Text = verfNode.ChildNodes(0).InnerText
                                Me.txtFatherName.Text = verfNode.ChildNodes(1).InnerText
                                Me.txtVerificationPAN.Text = verfNode.ChildNodes(2).InnerText

                                ' The twelve capacity codes map in order to combo indices 0 to 11,
                                ' so the combo's item order must match this table. An unknown code
                                ' leaves the current selection unchanged.
                                Select Case verfNode.ChildNodes(3).InnerText
                                    Case "MP" : Me.cboCapacity.SelectedIndex = 0
                                    Case "DP" : Me.cboCapacity.SelectedIndex = 1
                                    Case "PA" : Me.cboCapacity.SelectedIndex = 2
                                    Case "PO" : Me.cboCapacity.SelectedIndex = 3
                                    Case "ME" : Me.cboCapacity.SelectedIndex = 4
                                    Case "LQ" : Me.cboCapacity.SelectedIndex = 5
                                    Case "RP" : Me.cboCapacity.SelectedIndex = 6
                                    Case "TR" : Me.cboCapacity.SelectedIndex = 7
                                    Case "EX" : Me.cboCapacity.SelectedIndex = 8
                                    Case "RA" : Me.cboCapacity.SelectedIndex = 9
                                    Case "AS" : Me.cboCapacity.SelectedIndex = 10
                                    Case "OA" : Me.cboCapacity.SelectedIndex = 11
                                End Select
                            ' The date is only written after IsDate accepts it, and it is then
                            ' re-rendered as dd/MM/yyyy for the masked box, for example 2024-07-31
                            ' becomes 31/07/2024.
                            Case "Date" : If IsDate(verfNode.InnerText) Then Me.mskFormDate.Text = Format(CDate(verfNode.InnerText), "dd/MM/yyyy")
                        End Select
                    End If
                Next
            End If
        End If


        ' i and j are the next free rows of the co-owner and tenant sheets. They run across all
        ' properties, so rows from every property stack in one list.
        i = 0 : j = 0
        typNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleHP", nsmgr)
        If typNode Is Nothing Then Exit Sub

        If typNode.HasChildNodes Then
            Dim scheduleNode, childNode As Xml.XmlNode
            For m = 0 To typNode.ChildNodes.Count - 1
                scheduleNode = typNode.ChildNodes(m)
                If Not scheduleNode Is Nothing Then
                    Select Case scheduleNode.Name.Replace(strVar, "")
                        Case "PropertyDetails"
                            If scheduleNode.HasChildNodes Then
                                ' The target column is m + 1, where m is the element's position
                                ' among all ScheduleHP children. Column 0 is left for row labels.
                                ' HPAdvanceNext is called when that position reaches the sheet's
                                ' last column.
                                If m >= Me.sprHouseProperty_Sheet1.ColumnCount - 1 Then
                                    Me.HPAdvanceNext()
                                End If

                                ' HPSNo is reset for each property, so co-owner or tenant rows
                                ' read before the HPSNo element are tagged 0.
                                Dim HPSNo As Integer
                                HPSNo = 0
                                For n = 0 To scheduleNode.ChildNodes.Count - 1
                                    childNode = scheduleNode.ChildNodes(n)
                                    If Not childNode Is Nothing Then
                                        Select Case childNode.Name.Replace(strVar, "")
                                            '''''''''''''''''''''' Part A : Property under ITR2 ''''''''''''''''''''''
                                            Case "HPSNo"
                                                HPSNo = CInt(childNode.ChildNodes(0).InnerText)

                                            Case "AddressDetailWithZipCode"
                                                ' Address children 0, 1, 2 and 4 go to rows 0 to 3.
                                                ' Child 3 is not read, and the state value is passed
                                                ' through DecodeState.
                                                Me.sprHouseProperty_Sheet1.Cells(0, m + 1).Text = IIf(childNode.ChildNodes(0) Is Nothing, 0, childNode.ChildNodes(0).InnerText)
                                                Me.sprHouseProperty_Sheet1.Cells(1, m + 1).Text = IIf(childNode.ChildNodes(1) Is Nothing, 0, childNode.ChildNodes(1).InnerText)
                                                Me.sprHouseProperty_Sheet1.Cells(2, m + 1).Text = IIf(childNode.ChildNodes(2) Is Nothing, "", DecodeState(childNode.ChildNodes(2).InnerText))
                                                Me.sprHouseProperty_Sheet1.Cells(3, m + 1).Text = IIf(childNode.ChildNodes(4) Is Nothing, 0, childNode.ChildNodes(4).InnerText)

                                            Case "PropertyOwner"

                                                sprHouseProperty_Sheet1.Cells(20, m + 1).Value = childNode.ChildNodes(0).InnerText
                                            Case "PropCoOwnedFlg"
                                                ' Only the exact text "YES" sets the co-owned
                                                ' checkbox in row 4. Any other text clears it.
                                                If childNode.InnerText = "YES" Then Me.sprHouseProperty_Sheet1.Cells(4, m + 1).Value = True Else sprHouseProperty_Sheet1.Cells(4, m + 1).Value = False

                                            Case "AssessePercentShareProp"
                                                ' The percentage is stored as a fraction, for
                                                ' example "50" becomes 0.5 and "12.5" becomes 0.125.
                                                sprHouseProperty_Sheet1.Cells(5, m + 1).Value = Val(childNode.ChildNodes(0).InnerText) / 100

                                            Case "CoOwners"
                                                ' The sheet grows by one row when i reaches its last
                                                ' row, so a spare row stays at the end. For example,
                                                ' with RowCount 3 and i = 2, RowCount becomes 4
                                                ' before row 2 is written.
                                                If i >= Me.sprITR2CoOwnerProp_Sheet1.RowCount - 1 Then Me.sprITR2CoOwnerProp_Sheet1.RowCount += 1
                                                Me.sprITR2CoOwnerProp_Sheet1.Cells(i, 0).Text = HPSNo
                                                Me.sprITR2CoOwnerProp_Sheet1.Cells(i, 1).Text = IIf(childNode.ChildNodes(1) Is Nothing, 0, childNode.ChildNodes(1).InnerText)
                                                Me.sprITR2CoOwnerProp_Sheet1.Cells(i, 2).Text = IIf(childNode.ChildNodes(2) Is Nothing, 0, childNode.ChildNodes(2).InnerText)
                                                Me.sprITR2CoOwnerProp_Sheet1.Cells(i, 3).Text = IIf(childNode.ChildNodes(3) Is Nothing, 0, Val(childNode.ChildNodes(3).InnerText) / 100)
                                                i += 1
                                            ' The values Y, N and D map to the three occupancy
                                            ' labels in row 6. Any other value leaves the cell as
                                            ' it was.
                                            Case "ifLetOut"
                                                If childNode.InnerText = "Y" Then
                                                    Me.sprHouseProperty_Sheet1.Cells(6, m + 1).Text = "Let out"
                                                ElseIf childNode.InnerText = "N" Then
                                                    Me.sprHouseProperty_Sheet1.Cells(6, m + 1).Text = "Self-Occupied"
                                                ElseIf childNode.InnerText = "D" Then
                                                    Me.sprHouseProperty_Sheet1.Cells(6, m + 1).Text = "Deemed let out"
                                                End If

                                            ' The tenant rows follow the same growth rule as the
                                            ' co-owner rows, using the counter j. Child 0 of the
                                            ' tenant element is not read.
                                            Case "TenantDetails"
                                                If j >= Me.sprTenantDetails_Sheet1.RowCount - 1 Then Me.sprTenantDetails_Sheet1.RowCount += 1
                                                Me.sprTenantDetails_Sheet1.Cells(j, 0).Text = HPSNo
                                                Me.sprTenantDetails_Sheet1.Cells(j, 1).Text = IIf(childNode.ChildNodes(1) Is Nothing, "", childNode.ChildNodes(1).InnerText)
                                                Me.sprTenantDetails_Sheet1.Cells(j, 2).Text = IIf(childNode.ChildNodes(2) Is Nothing, "", childNode.ChildNodes(2).InnerText)
                                                j += 1

                                            Case "NameofTenant"
                                                Me.sprHouseProperty_Sheet1.Cells(7, m + 1).Text = childNode.InnerText

                                            Case "PANofTenant"
                                                Me.sprHouseProperty_Sheet1.Cells(8, m + 1).Text = childNode.InnerText

                                                '''''''''''''''''''''' Part B : Income From House Property ''''''''''''''''''''''
                                            Case "Rentdetails"
                                                ' The eleven rent children map by position to rows 9
                                                ' to 19, so child k lands in row 9 + k. Val keeps
                                                ' only a leading number, so text such as "abc"
                                                ' becomes 0.
                                                Me.sprHouseProperty_Sheet1.Cells(9, m + 1).Value = Val(IIf(childNode.ChildNodes(0) Is Nothing, 0, childNode.ChildNodes(0).InnerText))
                                                Me.sprHouseProperty_Sheet1.Cells(10, m + 1).Text = Val(IIf(childNode.ChildNodes(1) Is Nothing, 0, childNode.ChildNodes(1).InnerText))
                                                Me.sprHouseProperty_Sheet1.Cells(11, m + 1).Text = Val(IIf(childNode.ChildNodes(2) Is Nothing, 0, childNode.ChildNodes(2).InnerText))
                                                Me.sprHouseProperty_Sheet1.Cells(12, m + 1).Text = Val(IIf(childNode.ChildNodes(3) Is Nothing, 0, childNode.ChildNodes(3).InnerText))
                                                Me.sprHouseProperty_Sheet1.Cells(13, m + 1).Text = Val(IIf(childNode.ChildNodes(4) Is Nothing, 0, childNode.ChildNodes(4).InnerText))
                                                Me.sprHouseProperty_Sheet1.Cells(14, m + 1).Text = Val(IIf(childNode.ChildNodes(5) Is Nothing, 0, childNode.ChildNodes(5).InnerText))
                                                Me.sprHouseProperty_Sheet1.Cells(15, m + 1).Text = Val(IIf(childNode.ChildNodes(6) Is Nothing, 0, childNode.ChildNodes(6).InnerText))
                                                Me.sprHouseProperty_Sheet1.Cells(16, m + 1).Text = Val(IIf(childNode.ChildNodes(7) Is Nothing, 0, childNode.ChildNodes(7).InnerText))
                                                Me.sprHouseProperty_Sheet1.Cells(17, m + 1).Text = Val(IIf(childNode.ChildNodes(8) Is Nothing, 0, childNode.ChildNodes(8).InnerText))
                                                Me.sprHouseProperty_Sheet1.Cells(18, m + 1).Text = Val(IIf(childNode.ChildNodes(9) Is Nothing, 0, childNode.ChildNodes(9).InnerText))
                                                Me.sprHouseProperty_Sheet1.Cells(19, m + 1).Text = Val(IIf(childNode.ChildNodes(10) Is Nothing, 0, childNode.ChildNodes(10).InnerText))
                                        End Select
                                    End If
                                Next

                            End If
                        ' These two totals belong to the whole schedule rather than to one
                        ' property, so they go to text boxes instead of the sheet.
                        Case "PassThroghIncome"
                            Me.txtArrearRent25B.Text = Val(scheduleNode.InnerText)

                        Case "TotalIncomeChargeableUnHP"
                            Me.txtHPTotal.Text = Val(scheduleNode.InnerText)
                    End Select
                End If
            Next
            ' The change event for cell (0, 1) is raised by hand, so the handler reacts as if the
            ' first property's first cell had just been edited. This happens only when ScheduleHP
            ' had children.
            Dim e As New Spread.ChangeEventArgs(New Spread.SpreadView(sprHouseProperty), 0, 1)
            sprHouseProperty_Change(New Object, e)
        End If
    End Sub

End Class
