' Loads one return's XML into this form, one section at a time: Verification and TaxReturnPreparer
' go to text boxes, ScheduleS fills the salary grid and total, and ScheduleHP fills the
' house-property, co-owner and tenant grids. Each section is found by an XPath built from strVar
' plus the section name. Its children are matched by name after strVar is stripped, and most
' values are taken from fixed child positions. The house-property part runs last and ends by
' calling the house-property change handler directly. That handler call is skipped when no
' ScheduleHP element is found.
Imports System.Xml
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form


#Region "Import Schedule"

    ''' <summary>
    ''' Reads the four sections in a fixed order, writing only controls whose element is found, so
    ''' anything already on the form stays unless the XML supplies a replacement.
    ''' </summary>
    Private Sub ImportSchedule_Var_TRP_S_HP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        '--------------------------------------------------------------------------------
        '   Purpose:    To Import Data variable wise
        '   Inputs :    ByRef XmlDoc As XmlDocument 
        '               ByVal strVar As String
        '   Outputs:    None
        '   Returns:    None
        '--------------------------------------------------------------------------------

        On Error Resume Next

        Dim strParentNodeName As String = ""
        Dim xParent_node As XmlNode
        Dim xChild_node As XmlNode
        Dim xSubChild_node As XmlNode

        Dim i As Integer
        Dim j As Integer

        ' Running row counters for the co-owner sheet (Inode1) and the tenant sheet (Inode2); they
        ' are shared by every property so that rows stack across properties.
        Dim Inode1 As Integer
        Dim Inode2 As Integer


        'Verification


        strParentNodeName = "Verification"

        ' The leading "//" searches the whole document and SelectSingleNode returns only the first
        ' match; nsmgr resolves any prefix in the expression.
        xParent_node = XmlDoc.SelectSingleNode("//" & strVar & strParentNodeName, nsmgr)

        ' The empty branch means an absent section is silently skipped and the next section is
        ' still imported.
        If xParent_node Is Nothing Then
        ElseIf xParent_node.HasChildNodes = True Then
            For i = 0 To xParent_node.ChildNodes.Count - 1
                xChild_node = xParent_node.ChildNodes.Item(i)


                If xChild_node Is Nothing = False Then
                    ' Replace removes every occurrence of strVar in the name, not just a leading
                    ' one; with strVar "p:", an element "p:Place" is matched as "Place".
                    Select Case xChild_node.Name.Replace(strVar, "")
                        Case "Declaration"
                            ' Declaration is read by position: child 0 is the full name, child 1
                            ' the father's name and child 2 the PAN.
                            txtFullName.Text = IIf(xChild_node.ChildNodes(0) Is Nothing = True, 0, xChild_node.ChildNodes(0).InnerText)
                            txtFatherName.Text = IIf(xChild_node.ChildNodes(1) Is Nothing = True, 0, xChild_node.ChildNodes(1).InnerText)
                            ' When the text box does not end up holding exactly the XML text, the
                            ' form-level strFatherName is shown instead.
                            If xChild_node.ChildNodes(1).InnerText <> txtFatherName.Text Then
                                txtFatherName.Text = strFatherName
                            End If
                            txtVerificationPAN.Text = IIf(xChild_node.ChildNodes(2) Is Nothing = True, 0, xChild_node.ChildNodes(2).InnerText)


                        Case "Place"
                            txtFormPlace.Text = xChild_node.InnerText
                        Case "Date"

                            ' Only text that IsDate accepts is written, reformatted as two-digit
                            ' day, two-digit month and four-digit year; anything else leaves the
                            ' masked box as it was.
                            If IsDate(xChild_node.InnerText) = True Then
                                mskFormDate.Text = Format(CDate(xChild_node.InnerText), "dd/MM/yyyy")
                            End If

                    End Select
                End If

            Next
        End If


        'Tax Return Preparer

        strParentNodeName = "TaxReturnPreparer"

        xParent_node = XmlDoc.SelectSingleNode("//" & strVar & strParentNodeName, nsmgr)

        If xParent_node Is Nothing Then
        ElseIf xParent_node.HasChildNodes = True Then
            For i = 0 To xParent_node.ChildNodes.Count - 1
                xChild_node = xParent_node.ChildNodes.Item(i)


                If xChild_node Is Nothing = False Then
                    Select Case xChild_node.Name.Replace(strVar, "")
                        Case "IdentificationNoOfTRP"
                            ' The preparer's ID, name and reimbursement amount are copied as raw
                            ' text with no conversion.
                            txtTRPIDNo.Text = xChild_node.InnerText
                        Case "NameOfTRP"
                            txtTRPName.Text = xChild_node.InnerText

                        Case "ReImbFrmGov"
                            txtTRPAmount.Text = xChild_node.InnerText

                    End Select
                End If

            Next
        End If


        'Salary 
        strParentNodeName = "ScheduleS"

        xParent_node = XmlDoc.SelectSingleNode("//" & strVar & strParentNodeName, nsmgr)

        If xParent_node Is Nothing Then
        ElseIf xParent_node.HasChildNodes = True Then
            For i = 0 To xParent_node.ChildNodes.Count - 1
                xChild_node = xParent_node.ChildNodes.Item(i)


                If xChild_node Is Nothing = False Then
                    Select Case xChild_node.Name.Replace(strVar, "")
                        Case "Salaries"

                            If xChild_node.HasChildNodes = True Then
                                ' The grid row is i, the child's position among all ScheduleS
                                ' children, not a count of Salaries elements. Only one row is
                                ' added per child: with one row and the second child at i = 1, 1 >
                                ' 0 gives RowCount 2.
                                If i > sprSalary_Sheet1.RowCount - 1 Then
                                    sprSalary_Sheet1.RowCount += 1
                                End If
                                For j = 0 To xChild_node.ChildNodes.Count - 1
                                    xSubChild_node = xChild_node.ChildNodes.Item(j)


                                    If xSubChild_node Is Nothing = False Then
                                        Select Case xSubChild_node.Name.Replace(strVar, "")
                                            Case "NameOfEmployer"
                                                sprSalary_Sheet1.Cells(i, 0).Text = xSubChild_node.InnerText
                                            Case "PANofEmployer"
                                                sprSalary_Sheet1.Cells(i, 1).Text = xSubChild_node.InnerText
                                            ' Address children go by position: 0 and 1 to columns
                                            ' 2 and 3, child 2 through DecodeState into column 4
                                            ' (only when present), and child 3 to column 5.
                                            Case "AddressDetail"

                                                sprSalary_Sheet1.Cells(i, 2).Text = IIf(xSubChild_node.ChildNodes(0) Is Nothing = True, 0, xSubChild_node.ChildNodes(0).InnerText)
                                                sprSalary_Sheet1.Cells(i, 3).Text = IIf(xSubChild_node.ChildNodes(1) Is Nothing = True, 0, xSubChild_node.ChildNodes(1).InnerText)
                                                If xSubChild_node.ChildNodes(2) Is Nothing = False Then
                                                    sprSalary_Sheet1.Cells(i, 4).Text = DecodeState(xSubChild_node.ChildNodes(2).InnerText)
                                                End If
                                                sprSalary_Sheet1.Cells(i, 5).Text = IIf(xSubChild_node.ChildNodes(3) Is Nothing = True, 0, xSubChild_node.ChildNodes(3).InnerText)

                                            ' Ten positional children fill columns 6 to 15 in
                                            ' order, so a reordered or shortened Salarys element
                                            ' shifts values into the wrong columns.
                                            Case "Salarys"

                                                sprSalary_Sheet1.Cells(i, 6).Text = IIf(xSubChild_node.ChildNodes(0) Is Nothing = True, 0, xSubChild_node.ChildNodes(0).InnerText)
                                                sprSalary_Sheet1.Cells(i, 7).Text = IIf(xSubChild_node.ChildNodes(1) Is Nothing = True, 0, xSubChild_node.ChildNodes(1).InnerText)
                                                sprSalary_Sheet1.Cells(i, 8).Text = IIf(xSubChild_node.ChildNodes(2) Is Nothing = True, 0, xSubChild_node.ChildNodes(2).InnerText)
                                                sprSalary_Sheet1.Cells(i, 9).Text = IIf(xSubChild_node.ChildNodes(3) Is Nothing = True, 0, xSubChild_node.ChildNodes(3).InnerText)
                                                sprSalary_Sheet1.Cells(i, 10).Text = IIf(xSubChild_node.ChildNodes(4) Is Nothing = True, 0, xSubChild_node.ChildNodes(4).InnerText)
                                                sprSalary_Sheet1.Cells(i, 11).Text = IIf(xSubChild_node.ChildNodes(5) Is Nothing = True, 0, xSubChild_node.ChildNodes(5).InnerText)
                                                sprSalary_Sheet1.Cells(i, 12).Text = IIf(xSubChild_node.ChildNodes(6) Is Nothing = True, 0, xSubChild_node.ChildNodes(6).InnerText)
                                                sprSalary_Sheet1.Cells(i, 13).Text = IIf(xSubChild_node.ChildNodes(7) Is Nothing = True, 0, xSubChild_node.ChildNodes(7).InnerText)
                                                sprSalary_Sheet1.Cells(i, 14).Text = IIf(xSubChild_node.ChildNodes(8) Is Nothing = True, 0, xSubChild_node.ChildNodes(8).InnerText)
                                                sprSalary_Sheet1.Cells(i, 15).Text = IIf(xSubChild_node.ChildNodes(9) Is Nothing = True, 0, xSubChild_node.ChildNodes(9).InnerText)

                                        End Select
                                    End If
                                Next
                            End If
                        ' The total is copied as text, not summed from the grid rows.
                        Case "TotIncUnderHeadSalaries"
                            txtSalaryIncome.Text = xChild_node.InnerText

                    End Select
                End If

            Next
        End If


        'HOUSE PROPERTY
        strParentNodeName = "ScheduleHP"

        ' Reset on every call so co-owner and tenant rows for this import start at row 0.
        Inode1 = 0
        Inode2 = 0

        xParent_node = XmlDoc.SelectSingleNode("//" & strVar & strParentNodeName, nsmgr)

        ' Leaving here also skips the sprHouseProperty_Change call at the end of the method.
        If xParent_node Is Nothing Then
            Exit Sub
        End If

        If xParent_node.HasChildNodes = True Then
            For i = 0 To xParent_node.ChildNodes.Count - 1
                xChild_node = xParent_node.ChildNodes.Item(i)


                If xChild_node Is Nothing = False Then
                    Select Case xChild_node.Name.Replace(strVar, "")
                        Case "PropertyDetails"

                            If xChild_node.HasChildNodes = True Then
                                ' Property i is written to column i + 1, so HPAdvanceNext is
                                ' called once i reaches the last column index; with ColumnCount 2,
                                ' i = 1 gives 1 >= 1 and triggers it.
                                If i >= sprHouseProperty_Sheet1.ColumnCount - 1 Then
                                    HPAdvanceNext()
                                End If

                                Dim strCompare As String
                                Dim intHPSNomatch As Integer

                                ' Reset per property. HPSNo must come before CoOwners and
                                ' TenantDetails inside the element, or those rows are tagged 0 or
                                ' with a stale value.
                                intHPSNomatch = 0

                                For j = 0 To xChild_node.ChildNodes.Count - 1
                                    xSubChild_node = xChild_node.ChildNodes.Item(j)


                                    If xSubChild_node Is Nothing = False Then
                                        strCompare = xSubChild_node.Name.Replace(strVar, "")
                                        Select Case strCompare
                                            Case "HPSNo"

                                                ' The string is converted implicitly to Integer; a
                                                ' non-numeric value raises an error, which is
                                                ' skipped, so the number stays 0.
                                                intHPSNomatch = xSubChild_node.ChildNodes(0).InnerText

                                            Case "AddressDetail"
                                                'row 1 - Select Case
                                                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = IIf(xSubChild_node.ChildNodes(0) Is Nothing = True, 0, xSubChild_node.ChildNodes(0).InnerText)
                                                ' Rows 0 to 3 of the property column take the
                                                ' address children by position; row 2 stores the
                                                ' decoded state.
                                                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = IIf(xSubChild_node.ChildNodes(1) Is Nothing = True, 0, xSubChild_node.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = IIf(xSubChild_node.ChildNodes(2) Is Nothing = True, "", DecodeState(xSubChild_node.ChildNodes(2).InnerText))
                                                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = IIf(xSubChild_node.ChildNodes(3) Is Nothing = True, 0, xSubChild_node.ChildNodes(3).InnerText)
                                            ' Only the exact text "YES" ticks row 4; any other
                                            ' value, including a different case, unticks it.
                                            Case "PropCoOwnedFlg"
                                                'row 5 - Select Case

                                                If xSubChild_node.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = True
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = False
                                                End If

                                            ' The percentage is stored as a fraction: "50" becomes
                                            ' 0.5. Val reads only the leading digits and gives 0
                                            ' for text with none.
                                            Case "AsseseeShareProperty"
                                                'row 6 - Case
                                                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = Val(xSubChild_node.ChildNodes(0).InnerText) / 100

                                            ' Each CoOwners element adds one row, numbered by the
                                            ' shared Inode1 counter, so co-owners of successive
                                            ' properties follow each other.
                                            Case "CoOwners" 'CoOwnerDetails
                                                Dim intRowIndex As Integer

                                                intRowIndex = Inode1

                                                ' The sheet grows when the index reaches its last
                                                ' row, keeping one spare row; with RowCount 1, index
                                                ' 0 gives 0 >= 0 and RowCount becomes 2.
                                                If intRowIndex >= sprITR2CoOwnerProp_Sheet1.RowCount - 1 Then
                                                    sprITR2CoOwnerProp_Sheet1.RowCount += 1
                                                End If
                                                ' Column 0 links the row to its property through the
                                                ' HPSNo read earlier; child 0 is not read, children
                                                ' 1 to 3 fill columns 1 to 3, and the share is
                                                ' divided by 100 as above.
                                                sprITR2CoOwnerProp_Sheet1.Cells(intRowIndex, 0).Text = intHPSNomatch
                                                sprITR2CoOwnerProp_Sheet1.Cells(intRowIndex, 1).Text = IIf(xSubChild_node.ChildNodes(1) Is Nothing = True, 0, xSubChild_node.ChildNodes(1).InnerText)
                                                sprITR2CoOwnerProp_Sheet1.Cells(intRowIndex, 2).Text = IIf(xSubChild_node.ChildNodes(2) Is Nothing = True, 0, xSubChild_node.ChildNodes(2).InnerText)
                                                sprITR2CoOwnerProp_Sheet1.Cells(intRowIndex, 3).Text = IIf(xSubChild_node.ChildNodes(3) Is Nothing = True, 0, Val(xSubChild_node.ChildNodes(3).InnerText) / 100)
                                                Inode1 += 1

                                            ' Only "Y", "N" and "D" are mapped to the three
                                            ' labels; any other value leaves row 6 unchanged.
                                            Case "ifLetOut"
                                                'row 7 - Select Case
                                                If xSubChild_node.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let out"
                                                ElseIf xSubChild_node.InnerText = "N" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                                                ElseIf xSubChild_node.InnerText = "D" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Deemed let out"
                                                End If

                                            ' Tenant rows use the separate running counter Inode2
                                            ' and are tagged with the property number just like
                                            ' co-owner rows; this branch does not change RowCount.
                                            Case "TenantDetails"
                                                Dim intRowIndex As Integer
                                                intRowIndex = Inode2

                                                sprTenantDetails_Sheet1.Cells(intRowIndex, 0).Text = intHPSNomatch
                                                sprTenantDetails_Sheet1.Cells(intRowIndex, 1).Text = IIf(xSubChild_node.ChildNodes(1) Is Nothing = True, "", xSubChild_node.ChildNodes(1).InnerText)
                                                sprTenantDetails_Sheet1.Cells(intRowIndex, 2).Text = IIf(xSubChild_node.ChildNodes(2) Is Nothing = True, "", xSubChild_node.ChildNodes(2).InnerText)
                                                Inode2 += 1

                                            ' Name and PAN go straight into rows 7 and 8 of the
                                            ' property's column, so a later element of the same
                                            ' name in that property overwrites them.
                                            Case "NameofTenant"
                                                sprHouseProperty_Sheet1.Cells(7, i + 1).Text = xSubChild_node.InnerText
                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, i + 1).Text = xSubChild_node.InnerText

                                            Case "Rentdetails"
                                                ' Ten positional children fill rows 9 to 18; row 9
                                                ' is set through Value while the rest are set as
                                                ' Text.
                                                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = IIf(xSubChild_node.ChildNodes(0) Is Nothing = True, 0, xSubChild_node.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(10, i + 1).Text = IIf(xSubChild_node.ChildNodes(1) Is Nothing = True, 0, xSubChild_node.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(11, i + 1).Text = IIf(xSubChild_node.ChildNodes(2) Is Nothing = True, 0, xSubChild_node.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(12, i + 1).Text = IIf(xSubChild_node.ChildNodes(3) Is Nothing = True, 0, xSubChild_node.ChildNodes(3).InnerText)
                                                sprHouseProperty_Sheet1.Cells(13, i + 1).Text = IIf(xSubChild_node.ChildNodes(4) Is Nothing = True, 0, xSubChild_node.ChildNodes(4).InnerText)
                                                sprHouseProperty_Sheet1.Cells(14, i + 1).Text = IIf(xSubChild_node.ChildNodes(5) Is Nothing = True, 0, xSubChild_node.ChildNodes(5).InnerText)
                                                sprHouseProperty_Sheet1.Cells(15, i + 1).Text = IIf(xSubChild_node.ChildNodes(6) Is Nothing = True, 0, xSubChild_node.ChildNodes(6).InnerText)
                                                sprHouseProperty_Sheet1.Cells(16, i + 1).Text = IIf(xSubChild_node.ChildNodes(7) Is Nothing = True, 0, xSubChild_node.ChildNodes(7).InnerText)
                                                sprHouseProperty_Sheet1.Cells(17, i + 1).Text = IIf(xSubChild_node.ChildNodes(8) Is Nothing = True, 0, xSubChild_node.ChildNodes(8).InnerText)
                                                sprHouseProperty_Sheet1.Cells(18, i + 1).Text = IIf(xSubChild_node.ChildNodes(9) Is Nothing = True, 0, xSubChild_node.ChildNodes(9).InnerText)


                                        End Select
                                    End If
                                Next

                            End If

                        ' These three totals are copied as raw text, separate from the
                        ' per-property columns.
                        Case "RentOfEarlierYrSec25AandAA"
                            txtRentEarlierYear.Text = xChild_node.InnerText
                        Case "RentArearsSec25BAfter30pcDeduct"
                            txtArrearsOfRent.Text = xChild_node.InnerText
                        Case "TotalIncomeChargeableUnHP"
                            txtHousePropIncome.Text = xChild_node.InnerText
                    End Select
                End If

            Next

        End If

        ' Calls the change handler directly with a dummy sender and a change at row 0, column 1,
        ' so its processing runs once after every property column is loaded.
        sprHouseProperty_Change(New Object, New ChangeEventArgs(New SpreadView(sprHouseProperty), 0, 1))


    End Sub

#End Region 'Sub ImportSchedule_Var_TRP_S_HP


End Class
