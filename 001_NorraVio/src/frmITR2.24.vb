' Loads an ITR-2 return from an XML document into this form's text boxes, combo box and FarPoint
' grids. The single routine looks up four sections in turn: verification, tax return preparer, the
' salary schedule and the house property schedule. Each is found by an XPath built from the
' caller's namespace prefix and resolved through the caller's namespace manager. Element names are
' compared after stripping that prefix. Salary and property entries are placed by their position
' among their parent's children, and derived figures are refreshed by calling the grids' change
' handlers directly once each section's data is written.
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Xml
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread


Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc must already be loaded and nsmgr must map the prefix carried in strVar, because
    ''' strVar is both pasted into every XPath and removed from each element name before matching.
    ''' For example, if strVar were "p:", the query becomes "//p:Verification" and a child named
    ''' "p:Place" is matched as "Place". Sections that are absent are skipped, except that a missing
    ''' house property schedule ends the routine early.
    ''' </summary>
    Private Sub ImportSchedule_Var_TRP_S_HP(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any statement that throws is skipped and execution carries on with the next one, so a
        ' malformed or missing node leaves that control or cell at its earlier value. IIf
        ' evaluates both of its branches, so reading InnerText from a missing child throws and is
        ' skipped in the same way.
        On Error Resume Next
        Dim strcaption As String = ""
        strcaption = "Verification"
        ' SelectSingleNode returns only the first matching element anywhere in the document, so
        ' only one verification block is read.
        Dim DOMNodeList As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & strcaption, nsmgr)
        If DOMNodeList Is Nothing Then
        ElseIf DOMNodeList.HasChildNodes = True Then
            For X2 As Integer = 0 To DOMNodeList.ChildNodes.Count - 1
                Dim xn As XmlNode = DOMNodeList.ChildNodes(X2)
                If Not xn Is Nothing Then

                    ' Children are matched by their local part only; elements with any other name
                    ' are ignored.
                    Select Case xn.Name.Replace(strVar, "")
                        Case "Declaration"
                            ' The declaration's children are read by position rather than by name:
                            ' the first is the full name, the second the father's name and the
                            ' third the PAN.
                            txtFullName.Text = IIf(xn.ChildNodes(0) Is Nothing, "", xn.ChildNodes(0).InnerText)
                            txtFatherName.Text = IIf(xn.ChildNodes(1) Is Nothing, "", xn.ChildNodes(1).InnerText)
                            If xn.ChildNodes(1).InnerText <> txtFatherName.Text Then txtFatherName.Text = txtFatherName.Text
                            txtVerificationPAN.Text = IIf(xn.ChildNodes(2) Is Nothing, "", xn.ChildNodes(2).InnerText)

                        Case "Capacity"
                            ' The one-letter capacity code is mapped to a fixed combo index: S to
                            ' 0, R to 1, K to 2. Any other code leaves the current selection
                            ' unchanged.
                            If xn.InnerText = "S" Then
                                cboCapacity.SelectedIndex = 0
                            ElseIf xn.InnerText = "R" Then
                                cboCapacity.SelectedIndex = 1
                            ElseIf xn.InnerText = "K" Then
                                cboCapacity.SelectedIndex = 2
                            End If
                        Case "Place"
                            txtFormPlace.Text = xn.InnerText
                        Case "Date"
                            ' The date is only copied when IsDate accepts it, and it is then
                            ' rewritten day first as dd/MM/yyyy to suit the masked box. Text that
                            ' does not parse leaves the box as it was.
                            If IsDate(xn.InnerText) Then
                                mskFormDate.Text = Format(CDate(xn.InnerText), "dd/MM/yyyy")
                            End If

                    End Select
                End If
            Next
        End If
        ' The same lookup variable is reused for the preparer section; only three of its children
        ' are copied, and any others are ignored.
        strcaption = "TaxReturnPreparer"
        DOMNodeList = XmlDoc.SelectSingleNode("//" & strVar & strcaption, nsmgr)
        If DOMNodeList Is Nothing Then
        ElseIf DOMNodeList.HasChildNodes = True Then
            For X2 As Integer = 0 To DOMNodeList.ChildNodes.Count - 1
                Dim xn As XmlNode = DOMNodeList.ChildNodes(X2)
                If Not xn Is Nothing Then

                    Select Case xn.Name.Replace(strVar, "")
                        Case "IdentificationNoOfTRP"
                            txtTRPIDNo.Text = xn.InnerText
                        Case "NameOfTRP"
                            txtTRPName.Text = xn.InnerText
                        Case "ReImbFrmGov"
                            txtTRPAmount.Text = xn.InnerText
                    End Select
                End If
            Next
        End If
        ' In the salary schedule, each Salaries element fills the sprSalary row whose index equals
        ' its position among the schedule's children. So the third child writes to row 2 even if
        ' an earlier child was not a Salaries element.
        strcaption = "ScheduleS"
        DOMNodeList = XmlDoc.SelectSingleNode("//" & strVar & strcaption, nsmgr)
        If DOMNodeList Is Nothing Then
        ElseIf DOMNodeList.HasChildNodes = True Then
            For X2 As Integer = 0 To DOMNodeList.ChildNodes.Count - 1
                Dim xn As XmlNode = DOMNodeList.ChildNodes(X2)
                If Not xn Is Nothing Then
                    Select Case xn.Name.Replace(strVar, "")
                        Case "Salaries"
                            If xn.HasChildNodes Then
                                ' At most one row is added per employer. This covers the common
                                ' case where employers arrive in order and each needs the next
                                ' row.
                                If X2 > sprSalary_Sheet1.RowCount - 1 Then sprSalary_Sheet1.RowCount += 1
                                For X1 As Integer = 0 To xn.ChildNodes.Count - 1
                                    Dim xn1 As XmlNode = xn.ChildNodes(X1)
                                    If Not xn1 Is Nothing Then
                                        Select Case xn1.Name.Replace(strVar, "")
                                            Case "NameOfEmployer"
                                                sprSalary_Sheet1.Cells(X2, 0).Text = xn1.InnerText
                                            Case "PANofEmployer"
                                                sprSalary_Sheet1.Cells(X2, 1).Text = xn1.InnerText
                                            ' The employer address is spread over columns 2 to 5.
                                            ' The state code is passed through DecodeState before
                                            ' display. PinCode and ZipCode both target column 5,
                                            ' so whichever appears later in the XML is kept.
                                            Case "AddressDetail"

                                                For X3 As Integer = 0 To xn1.ChildNodes.Count - 1
                                                    Select Case xn1.ChildNodes(X3).Name.Replace(strVar, "")
                                                        Case "AddrDetail"
                                                            sprSalary_Sheet1.Cells(X2, 2).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                        Case "CityOrTownOrDistrict"
                                                            sprSalary_Sheet1.Cells(X2, 3).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                        Case "StateCode"
                                                            sprSalary_Sheet1.Cells(X2, 4).Text = DecodeState(xn1.ChildNodes(X3).InnerText)
                                                        Case "PinCode"
                                                            sprSalary_Sheet1.Cells(X2, 5).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                        Case "ZipCode"
                                                            sprSalary_Sheet1.Cells(X2, 5).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                    End Select
                                                Next

                                            ' The salary breakdown goes to fixed columns: salary
                                            ' 6, travel exemption 7, non-monetary exemption 8,
                                            ' house rent exemption 9, allowances not exempt 12,
                                            ' perquisites 13, profits in lieu 14, section 16
                                            ' deduction 15 and income from salary 16. Column 10
                                            ' receives the other-allowances total below.
                                            Case "Salarys"
                                                For X3 As Integer = 0 To xn1.ChildNodes.Count - 1
                                                    Select Case xn1.ChildNodes(X3).Name.Replace(strVar, "")
                                                        Case "Salary"
                                                            sprSalary_Sheet1.Cells(X2, 6).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                        Case "AllowancesNotExempt"
                                                            sprSalary_Sheet1.Cells(X2, 12).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                        Case "ValueOfPerquisites"
                                                            sprSalary_Sheet1.Cells(X2, 13).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                        Case "ProfitsinLieuOfSalary"
                                                            sprSalary_Sheet1.Cells(X2, 14).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                        Case "DeductionUnderSection16"
                                                            sprSalary_Sheet1.Cells(X2, 15).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                        Case "IncomeFromSalary"
                                                            sprSalary_Sheet1.Cells(X2, 16).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                        Case "ExemptUSection10Travel"
                                                            sprSalary_Sheet1.Cells(X2, 7).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                        Case "ExemptUSection10NonMonetary"
                                                            sprSalary_Sheet1.Cells(X2, 8).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                        Case "ExemptUSection10HouseRent"
                                                            sprSalary_Sheet1.Cells(X2, 9).Text = IIf(xn1.ChildNodes(X3) Is Nothing, 0, xn1.ChildNodes(X3).InnerText)
                                                        Case "OtherAllowances"

                                                            ' The allowance detail grid is set to ten rows each
                                                            ' time an OtherAllowances element is met.
                                                            sprOtherAllowanceDetails_Sheet1.RowCount = 10
                                                            ' ncr2 has no initializer, so it starts at 0.
                                                            ' Because VB keeps a block variable's value when the
                                                            ' block is re-entered within the same call, detail
                                                            ' rows from later employers follow on from earlier
                                                            ' ones rather than starting again at row 0.
                                                            Dim ncr2 As Integer
                                                            Dim xn12 As XmlNode = xn1.ChildNodes(X3)
                                                            For X4 As Integer = 0 To xn12.ChildNodes.Count - 1
                                                                Select Case xn12.ChildNodes(X4).Name.Replace(strVar, "")
                                                                    Case "OthersIncDtls"
                                                                        ' Column 0 links each detail row to its employer by
                                                                        ' a 1-based serial. For example, an employer read
                                                                        ' from child position 1 is tagged 2.
                                                                        sprOtherAllowanceDetails_Sheet1.Cells(ncr2, 0).Text = X2 + 1
                                                                        Dim xn11 As XmlNode = xn12.ChildNodes(X4)
                                                                        For X5 As Integer = 0 To xn11.ChildNodes.Count - 1
                                                                            Select Case xn11.ChildNodes(X5).Name.Replace(strVar, "")
                                                                                Case "NatureDesc"
                                                                                    sprOtherAllowanceDetails_Sheet1.Cells(ncr2, 1).Value = IIf(xn11.ChildNodes(X5) Is Nothing, "OTH", xn11.ChildNodes(X5).InnerText)
                                                                                Case "OthNatOfInc"
                                                                                    sprOtherAllowanceDetails_Sheet1.Cells(ncr2, 3).Value = IIf(xn11.ChildNodes(X5) Is Nothing, 0, xn11.ChildNodes(X5).InnerText)
                                                                                Case "OthAmount"
                                                                                    sprOtherAllowanceDetails_Sheet1.Cells(ncr2, 2).Value = IIf(xn11.ChildNodes(X5) Is Nothing, 0, xn11.ChildNodes(X5).InnerText)
                                                                                    ' The row pointer advances only after OthAmount, so
                                                                                    ' NatureDesc and OthNatOfInc must precede OthAmount
                                                                                    ' within the same OthersIncDtls to land on the same
                                                                                    ' row. A NatureDesc that comes after the amount is
                                                                                    ' written to the next row instead.
                                                                                    ncr2 += 1
                                                                            End Select
                                                                        Next
                                                                    Case "OthersIncTotal"
                                                                        ' The reported total of other allowances is copied
                                                                        ' as given into salary column 10; it is not summed
                                                                        ' from the detail rows.
                                                                        sprSalary_Sheet1.Cells(X2, 10).Text = IIf(xn12.ChildNodes(X4) Is Nothing, 0, xn12.ChildNodes(X4).InnerText)
                                                                End Select
                                                            Next
                                                            ' The grid's change handler is invoked directly with
                                                            ' Nothing for both sender and arguments, so whatever
                                                            ' it derives from the detail rows runs once after
                                                            ' this employer's block is filled.
                                                            sprOtherAllowanceDetails_Sheet1_Changed(Nothing, Nothing)
                                                    End Select
                                                Next

                                        End Select
                                    End If
                                Next
                            End If
                        ' The schedule total is copied as text straight from the XML and is not
                        ' recomputed from the grid here.
                        Case "TotIncUnderHeadSalaries"
                            txtSalaryIncome.Text = xn.InnerText
                    End Select
                End If
            Next
        End If
        strcaption = "ScheduleHP"

        ' These counters are shared across all properties, so the co-owner and tenant grids list
        ' entries from every property one after another. Each row is tagged with its property's
        ' serial number.
        Dim nrow As Integer = 0
        Dim ntenrow As Integer = 0
        DOMNodeList = XmlDoc.SelectSingleNode("//" & strVar & strcaption, nsmgr)
        If DOMNodeList Is Nothing Then
            ' Returning here also skips the final house property refresh at the end of the
            ' routine. The sections already read above stay filled.
            Exit Sub
        End If
        If DOMNodeList.HasChildNodes = True Then
            For X2 As Integer = 0 To DOMNodeList.ChildNodes.Count - 1
                Dim xn As XmlNode = DOMNodeList.ChildNodes(X2)
                If Not xn Is Nothing Then

                    Select Case xn.Name.Replace(strVar, "")
                        Case "PropertyDetails"
                            If xn.HasChildNodes Then
                                ' Each property fills the sprHouseProperty column one to the right
                                ' of its child position, since column 0 is not written here.
                                ' HPAdvanceNext is called when that target column is at or past
                                ' the last column: with three columns, the property at position 2
                                ' triggers the call before column 3 is written.
                                If X2 >= sprHouseProperty_Sheet1.ColumnCount - 1 Then
                                    Call HPAdvanceNext()
                                End If
                                Dim nHPSno As Integer = 0
                                Dim xn1 As XmlNode
                                For X3 As Integer = 0 To xn.ChildNodes.Count - 1
                                    xn1 = xn.ChildNodes(X3)
                                    If Not xn1 Is Nothing Then
                                        Select Case xn1.Name.Replace(strVar, "")
                                            Case "HPSNo"
                                                ' HPSNo must appear before CoOwners and
                                                ' TenantDetails in the same property, otherwise
                                                ' those rows are tagged with 0. The value is reset
                                                ' to 0 for each property.
                                                nHPSno = xn1.ChildNodes(0).InnerText
                                            Case "AddressDetailWithZipCode"

                                                For X4 As Integer = 0 To xn1.ChildNodes.Count - 1
                                                    Select Case xn1.ChildNodes(X4).Name.Replace(strVar, "")
                                                        Case "AddrDetail"
                                                            ' Property rows hold fixed fields: 0 address, 1
                                                            ' city, 2 state name from DecodeState, 3 PIN, 19
                                                            ' country and 20 zip code.
                                                            sprHouseProperty_Sheet1.Cells(0, X2 + 1).Text = xn1.ChildNodes(X4).InnerText
                                                        Case "CityOrTownOrDistrict"
                                                            sprHouseProperty_Sheet1.Cells(1, X2 + 1).Text = xn1.ChildNodes(X4).InnerText
                                                        Case "StateCode"
                                                            sprHouseProperty_Sheet1.Cells(2, X2 + 1).Text = DecodeState(xn1.ChildNodes(X4).InnerText)
                                                        Case "CountryCode"
                                                            ' The country cell combines the name returned by
                                                            ' GetCountryName with the raw code, separated by a
                                                            ' hyphen.
                                                            sprHouseProperty_Sheet1.Cells(19, X2 + 1).Text = GetCountryName(xn1.ChildNodes(X4).InnerText).ToString() & "-" & xn1.ChildNodes(X4).InnerText.ToString()
                                                        Case "PinCode"
                                                            sprHouseProperty_Sheet1.Cells(3, X2 + 1).Text = xn1.ChildNodes(X4).InnerText
                                                        Case "ZipCode"
                                                            sprHouseProperty_Sheet1.Cells(20, X2 + 1).Text = xn1.ChildNodes(X4).InnerText
                                                    End Select
                                                Next

                                            Case "PropCoOwnedFlg"
                                                ' Only the exact text YES marks the property as
                                                ' co-owned. Any other value, including lower case,
                                                ' stores False in row 4.
                                                If xn1.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, X2 + 1).Value = CBool(True)
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, X2 + 1).Value = CBool(False)
                                                End If
                                            Case "AsseseeShareProperty"
                                                ' The owner's share is stored as a fraction: a
                                                ' percentage of 50 becomes 0.5. Val yields 0 for
                                                ' text it cannot read, so the share then becomes 0.
                                                sprHouseProperty_Sheet1.Cells(5, X2 + 1).Value = Val(xn1.ChildNodes(0).InnerText) / 100
                                            Case "CoOwners"
                                                ' The co-owner grid grows by one row whenever the
                                                ' next write would reach its last row, which keeps a
                                                ' spare row at the end. For example, with five rows
                                                ' and nrow at 4, it grows to six before row 4 is
                                                ' written.
                                                If nrow >= sprITR2CoOwnerProp_Sheet1.RowCount - 1 Then sprITR2CoOwnerProp_Sheet1.RowCount += 1
                                                sprITR2CoOwnerProp_Sheet1.Cells(nrow, 0).Text = nHPSno
                                                ' Child 0 of a CoOwners element is not read;
                                                ' children 1 to 3 fill columns 1 to 3, and the last
                                                ' one is converted to a number with Val.
                                                sprITR2CoOwnerProp_Sheet1.Cells(nrow, 1).Text = IIf(xn1.ChildNodes(1) Is Nothing, 0, xn1.ChildNodes(1).InnerText)
                                                sprITR2CoOwnerProp_Sheet1.Cells(nrow, 2).Text = IIf(xn1.ChildNodes(2) Is Nothing, 0, xn1.ChildNodes(2).InnerText)
                                                sprITR2CoOwnerProp_Sheet1.Cells(nrow, 3).Text = IIf(xn1.ChildNodes(3) Is Nothing, 0, Val(xn1.ChildNodes(3).InnerText))
                                                nrow += 1
                                            Case "ifLetOut"
                                                ' The one-letter occupancy code becomes the label
                                                ' shown in row 6: Y is let out, N self-occupied and
                                                ' D deemed let out. Other codes leave the cell
                                                ' unchanged.
                                                If xn1.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, X2 + 1).Text = "Let Out"
                                                ElseIf xn1.InnerText = "N" Then
                                                    sprHouseProperty_Sheet1.Cells(6, X2 + 1).Text = "Self-Occupied"
                                                ElseIf xn1.InnerText = "D" Then
                                                    sprHouseProperty_Sheet1.Cells(6, X2 + 1).Text = "Deemed let out"
                                                End If
                                            Case "TenantDetails"
                                                ' Unlike the co-owner grid, the tenant grid is never
                                                ' enlarged here, so ntenrow relies on the rows it
                                                ' already has.
                                                sprTenantDetails_Sheet1.Cells(ntenrow, 0).Text = nHPSno
                                                sprTenantDetails_Sheet1.Cells(ntenrow, 1).Text = IIf(xn1.ChildNodes(1) Is Nothing, "", xn1.ChildNodes(1).InnerText)
                                                ' A third tenant field is copied only when the
                                                ' element has exactly three children. Otherwise
                                                ' column 2 keeps its earlier content.
                                                If xn1.ChildNodes.Count = 3 Then
                                                    sprTenantDetails_Sheet1.Cells(ntenrow, 2).Text = IIf(xn1.ChildNodes(2) Is Nothing, "", xn1.ChildNodes(2).InnerText)
                                                End If
                                                ntenrow += 1
                                            Case "NameofTenant"
                                                sprHouseProperty_Sheet1.Cells(7, X2 + 1).Text = xn1.InnerText
                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, X2 + 1).Text = xn1.InnerText
                                            Case "Rentdetails"
                                                ' The ten rent detail children are read by position
                                                ' into rows 9 to 18 of the property's column. The
                                                ' first goes into Value and the rest into Text.
                                                sprHouseProperty_Sheet1.Cells(9, X2 + 1).Value = IIf(xn1.ChildNodes(0) Is Nothing, 0, xn1.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(10, X2 + 1).Text = IIf(xn1.ChildNodes(1) Is Nothing, 0, xn1.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(11, X2 + 1).Text = IIf(xn1.ChildNodes(2) Is Nothing, 0, xn1.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(12, X2 + 1).Text = IIf(xn1.ChildNodes(3) Is Nothing, 0, xn1.ChildNodes(3).InnerText)
                                                sprHouseProperty_Sheet1.Cells(13, X2 + 1).Text = IIf(xn1.ChildNodes(4) Is Nothing, 0, xn1.ChildNodes(4).InnerText)
                                                sprHouseProperty_Sheet1.Cells(14, X2 + 1).Text = IIf(xn1.ChildNodes(5) Is Nothing, 0, xn1.ChildNodes(5).InnerText)
                                                sprHouseProperty_Sheet1.Cells(15, X2 + 1).Text = IIf(xn1.ChildNodes(6) Is Nothing, 0, xn1.ChildNodes(6).InnerText)
                                                sprHouseProperty_Sheet1.Cells(16, X2 + 1).Text = IIf(xn1.ChildNodes(7) Is Nothing, 0, xn1.ChildNodes(7).InnerText)
                                                sprHouseProperty_Sheet1.Cells(17, X2 + 1).Text = IIf(xn1.ChildNodes(8) Is Nothing, 0, xn1.ChildNodes(8).InnerText)
                                                sprHouseProperty_Sheet1.Cells(18, X2 + 1).Text = IIf(xn1.ChildNodes(9) Is Nothing, 0, xn1.ChildNodes(9).InnerText)

                                        End Select
                                    End If
                                Next

                            End If

                        ' These two schedule totals are copied as given into their text boxes.
                        Case "RentArearsSec25BAfter30pcDeduct"
                            txtArrearsOfRent.Text = xn.InnerText
                        Case "TotalIncomeChargeableUnHP"
                            txtHousePropIncome.Text = xn.InnerText
                    End Select
                End If
            Next
        End If

        ' A change event is synthesized for row 0, column 1 of the property grid, so its handler
        ' recalculates once after all properties are loaded instead of waiting for a user edit.
        sprHouseProperty_Change(New Object(), New ChangeEventArgs(New SpreadView(sprHouseProperty), 0, 1))

    End Sub


End Class
