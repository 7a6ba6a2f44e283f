' Loads the verification, tax return preparer, salary schedule and house property schedule of a
' return from an XML document into the form's text boxes and spread sheets. Each section is found
' by XPath using the element-name prefix passed in strVar. Inside a section, child elements are
' matched by name with that prefix removed. Nested values are read by child position, so the order
' of children in the XML decides which cell each value lands in. After the house property section
' is loaded, the sheet's own change handler is run so that whatever it does after an edit also
' runs after an import.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Xml
Imports System.Xml.XPath
Imports WordApp = Microsoft.Office.Interop.Word
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Verification controls: full name, father's name and PAN come from the three positional
    ''' children of the Declaration element.
    ''' </summary>
    Friend WithEvents txtVerificationPAN As System.Windows.Forms.TextBox
    Friend WithEvents txtFatherName As System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents txtTRPName As System.Windows.Forms.TextBox
    Friend WithEvents txtTRPIDNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Receives the verification date only after it passes IsDate, rewritten as dd/MM/yyyy.
    ''' </summary>
    Friend WithEvents mskFormDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtFormPlace As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Receives the ReImbFrmGov value of the TaxReturnPreparer section.
    ''' </summary>
    Friend WithEvents txtTRPAmount As System.Windows.Forms.TextBox
    ''' <summary>
    ''' One row per Salaries entry, using columns 0 to 15. Columns 0 to 5 hold employer name, PAN
    ''' and address, and columns 6 to 15 hold the salary figures.
    ''' </summary>
    Friend WithEvents sprSalary_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Receives TotIncUnderHeadSalaries as raw text from the XML.
    ''' </summary>
    Friend WithEvents txtSalaryIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtHousePropIncome As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Receives RentArearsSec25BAfter30pcDeduct; the next box receives RentOfEarlierYrSec25AandAA.
    ''' </summary>
    Friend WithEvents txtArrearsOfRent As System.Windows.Forms.TextBox
    Friend WithEvents txtRentEarlierYear As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Fills the form section by section in the order Verification, TaxReturnPreparer, ScheduleS,
    ''' ScheduleHP. A missing section among the first three is skipped, but a missing ScheduleHP
    ''' ends the method before the final change-handler call. strVar is the prefix as it appears in
    ''' element names, and nsmgr resolves it in the XPath queries.
    ''' </summary>
    Private Sub ImportSchedule_Var_TRP_S_HP(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as reading InnerText from a missing child, makes execution
        ' continue at the next statement. A failing assignment therefore leaves its control
        ' unchanged instead of aborting the whole import.
        On Error Resume Next
        Dim strHead As String = ""
        Dim varNode As XmlNode
        strHead = "Verification"
        ' "//" finds the first element with this name anywhere in the document, so a second
        ' Verification element would be ignored.
        varNode = XmlDoc.SelectSingleNode("//" & strVar & strHead, nsmgr)
        ' An empty Then branch means an absent section is passed over silently and the next
        ' section is still imported.
        If varNode Is Nothing = True Then
        ElseIf varNode.HasChildNodes = True Then
            Dim i As Integer
            Dim curNode As XmlNode
            For i = 0 To varNode.ChildNodes.Count - 1
                curNode = varNode.ChildNodes(i)
                If curNode Is Nothing = False Then
                    ' Removing strVar from the element name lets the Case labels be written
                    ' without the prefix.
                    Select Case curNode.Name.Replace(strVar, "")
                        Case "Declaration"
                            ' Declaration children are read by position: 0 is the full name, 1 is
                            ' the father's name, 2 is the PAN.
                            txtFullName.Text = IIf(curNode.ChildNodes(0) Is Nothing = True, "", curNode.ChildNodes(0).InnerText)
                            txtFatherName.Text = IIf(curNode.ChildNodes(1) Is Nothing = True, "", curNode.ChildNodes(1).InnerText)
                            If Not curNode.ChildNodes(1).InnerText = txtFatherName.Text Then
                                txtFatherName.Text = txtFatherName.Text
                            End If
                            txtVerificationPAN.Text = IIf(curNode.ChildNodes(2) Is Nothing = True, "", curNode.ChildNodes(2).InnerText)
                        Case "Place"
                            txtFormPlace.Text = curNode.InnerText
                        Case "Date"
                            ' A date that does not parse leaves the masked box as it was rather
                            ' than raising an error.
                            If IsDate(curNode.InnerText) Then
                                mskFormDate.Text = Format(CDate(curNode.InnerText), "dd/MM/yyyy")
                            End If
                    End Select
                End If
            Next
        End If

        strHead = "TaxReturnPreparer"
        ' The TaxReturnPreparer children are matched by name, so their order in the XML does not
        ' matter.
        varNode = XmlDoc.SelectSingleNode("//" & strVar & strHead, nsmgr)
        If varNode Is Nothing = True Then
        ElseIf varNode.HasChildNodes = True Then
            Dim i As Integer
            Dim curNode As XmlNode
            For i = 0 To varNode.ChildNodes.Count - 1
                curNode = varNode.ChildNodes(i)
                If curNode Is Nothing = False Then
                    Select Case curNode.Name.Replace(strVar, "")
                        Case "IdentificationNoOfTRP"
                            txtTRPIDNo.Text = curNode.InnerText
                        Case "NameOfTRP"
                            txtTRPName.Text = curNode.InnerText
                        Case "ReImbFrmGov"
                            txtTRPAmount.Text = curNode.InnerText
                    End Select
                End If
            Next
        End If

        strHead = "ScheduleS"
        ' In ScheduleS the row index is i, the position of the Salaries element among all
        ' ScheduleS children. Salaries entries therefore need to come before other children for
        ' the rows to start at 0.
        varNode = XmlDoc.SelectSingleNode("//" & strVar & strHead, nsmgr)
        If varNode Is Nothing = True Then
        ElseIf varNode.HasChildNodes = True Then
            Dim i As Integer
            Dim curNode As XmlNode
            For i = 0 To varNode.ChildNodes.Count - 1
                curNode = varNode.ChildNodes(i)
                If curNode Is Nothing = False Then
                    Select Case curNode.Name.Replace(strVar, "")
                        Case "Salaries"
                            If curNode.HasChildNodes Then
                                ' At most one row is added per entry. For example, with RowCount 1
                                ' and i = 1, the test 1 > 0 is true and RowCount becomes 2.
                                If i > (sprSalary_Sheet1.RowCount - 1) Then
                                    sprSalary_Sheet1.RowCount += 1
                                End If
                                For k As Integer = 0 To curNode.ChildNodes.Count - 1
                                    Dim subCurNode As XmlNode = curNode.ChildNodes(k)
                                    If subCurNode Is Nothing Then Continue For
                                    Select Case subCurNode.Name.Replace(strVar, "")
                                        Case "NameOfEmployer"
                                            sprSalary_Sheet1.Cells(i, 0).Text = subCurNode.InnerText
                                        Case "PANofEmployer"
                                            sprSalary_Sheet1.Cells(i, 1).Text = subCurNode.InnerText
                                        Case "AddressDetail"
                                            ' The address children are positional: 0 goes to
                                            ' column 2, 1 to column 3, the state (2) to column 4
                                            ' through DecodeState, and 3 to column 5. A missing
                                            ' child writes 0.
                                            sprSalary_Sheet1.Cells(i, 2).Text = IIf(subCurNode.ChildNodes(0) Is Nothing = True, 0, subCurNode.ChildNodes(0).InnerText)
                                            sprSalary_Sheet1.Cells(i, 3).Text = IIf(subCurNode.ChildNodes(1) Is Nothing = True, 0, subCurNode.ChildNodes(1).InnerText)
                                            ' Only the state column is left untouched when its
                                            ' child is absent; the other address columns fall back
                                            ' to 0.
                                            If Not subCurNode.ChildNodes(2) Is Nothing Then
                                                sprSalary_Sheet1.Cells(i, 4).Text = DecodeState(subCurNode.ChildNodes(2).InnerText)
                                            End If
                                            sprSalary_Sheet1.Cells(i, 5).Text = IIf(subCurNode.ChildNodes(3) Is Nothing = True, 0, subCurNode.ChildNodes(3).InnerText)


                                        Case "Salarys"
                                            ' This is a string comparison, so "2018-19" is greater
                                            ' than "2017-18" because the characters are compared
                                            ' left to right.
                                            If strAY >= "2017-18" Then
                                                ' For these years child 0 fills column 6, children 1
                                                ' to 5 fill columns 11 to 15, and children 6 to 9
                                                ' fill columns 7 to 10. The same sheet columns thus
                                                ' hold the same meaning across both layouts.
                                                sprSalary_Sheet1.Cells(i, 6).Text = IIf(subCurNode.ChildNodes(0) Is Nothing = True, 0, subCurNode.ChildNodes(0).InnerText)
                                                sprSalary_Sheet1.Cells(i, 11).Text = IIf(subCurNode.ChildNodes(1) Is Nothing = True, 0, subCurNode.ChildNodes(1).InnerText)
                                                sprSalary_Sheet1.Cells(i, 12).Text = IIf(subCurNode.ChildNodes(2) Is Nothing = True, 0, subCurNode.ChildNodes(2).InnerText)
                                                sprSalary_Sheet1.Cells(i, 13).Text = IIf(subCurNode.ChildNodes(3) Is Nothing = True, 0, subCurNode.ChildNodes(3).InnerText)
                                                sprSalary_Sheet1.Cells(i, 14).Text = IIf(subCurNode.ChildNodes(4) Is Nothing = True, 0, subCurNode.ChildNodes(4).InnerText)
                                                sprSalary_Sheet1.Cells(i, 15).Text = IIf(subCurNode.ChildNodes(5) Is Nothing = True, 0, subCurNode.ChildNodes(5).InnerText)
                                                sprSalary_Sheet1.Cells(i, 7).Text = IIf(subCurNode.ChildNodes(6) Is Nothing = True, 0, subCurNode.ChildNodes(6).InnerText)
                                                sprSalary_Sheet1.Cells(i, 8).Text = IIf(subCurNode.ChildNodes(7) Is Nothing = True, 0, subCurNode.ChildNodes(7).InnerText)
                                                sprSalary_Sheet1.Cells(i, 9).Text = IIf(subCurNode.ChildNodes(8) Is Nothing = True, 0, subCurNode.ChildNodes(8).InnerText)
                                                sprSalary_Sheet1.Cells(i, 10).Text = IIf(subCurNode.ChildNodes(9) Is Nothing = True, 0, subCurNode.ChildNodes(9).InnerText)
                                            Else
                                                ' For earlier years the ten children map in order to
                                                ' columns 6 to 15, so child k goes to column k + 6.
                                                sprSalary_Sheet1.Cells(i, 6).Text = IIf(subCurNode.ChildNodes(0) Is Nothing = True, 0, subCurNode.ChildNodes(0).InnerText)
                                                sprSalary_Sheet1.Cells(i, 7).Text = IIf(subCurNode.ChildNodes(1) Is Nothing = True, 0, subCurNode.ChildNodes(1).InnerText)
                                                sprSalary_Sheet1.Cells(i, 8).Text = IIf(subCurNode.ChildNodes(2) Is Nothing = True, 0, subCurNode.ChildNodes(2).InnerText)
                                                sprSalary_Sheet1.Cells(i, 9).Text = IIf(subCurNode.ChildNodes(3) Is Nothing = True, 0, subCurNode.ChildNodes(3).InnerText)
                                                sprSalary_Sheet1.Cells(i, 10).Text = IIf(subCurNode.ChildNodes(4) Is Nothing = True, 0, subCurNode.ChildNodes(4).InnerText)
                                                sprSalary_Sheet1.Cells(i, 11).Text = IIf(subCurNode.ChildNodes(5) Is Nothing = True, 0, subCurNode.ChildNodes(5).InnerText)
                                                sprSalary_Sheet1.Cells(i, 12).Text = IIf(subCurNode.ChildNodes(6) Is Nothing = True, 0, subCurNode.ChildNodes(6).InnerText)
                                                sprSalary_Sheet1.Cells(i, 13).Text = IIf(subCurNode.ChildNodes(7) Is Nothing = True, 0, subCurNode.ChildNodes(7).InnerText)
                                                sprSalary_Sheet1.Cells(i, 14).Text = IIf(subCurNode.ChildNodes(8) Is Nothing = True, 0, subCurNode.ChildNodes(8).InnerText)
                                                sprSalary_Sheet1.Cells(i, 15).Text = IIf(subCurNode.ChildNodes(9) Is Nothing = True, 0, subCurNode.ChildNodes(9).InnerText)
                                            End If
                                    End Select
                                Next
                            End If

                        ' The salary total is copied as text and is not recomputed from the sheet
                        ' rows.
                        Case "TotIncUnderHeadSalaries"
                            txtSalaryIncome.Text = curNode.InnerText

                    End Select
                End If
            Next
        End If

        strHead = "ScheduleHP"
        ' j and intTenant are declared outside the property loop, so co-owner and tenant rows
        ' accumulate across all properties instead of restarting for each property.
        Dim j As Integer = 0
        Dim intTenant As Integer = 0
        varNode = XmlDoc.SelectSingleNode("//" & strVar & strHead, nsmgr)
        If varNode Is Nothing = True Then
            ' With no ScheduleHP element the method returns here, and the change handler at the
            ' end is not called.
            Exit Sub
        Else
            If varNode.HasChildNodes = True Then
                Dim i As Integer
                Dim curNode As XmlNode
                For i = 0 To varNode.ChildNodes.Count - 1
                    curNode = varNode.ChildNodes(i)
                    If curNode Is Nothing = False Then
                        Select Case curNode.Name.Replace(strVar, "")
                            Case "PropertyDetails"
                                If curNode.HasChildNodes Then
                                    ' Property i is written to column i + 1. When ColumnCount - 1
                                    ' <= i there is no column i + 1 yet; for example, with
                                    ' ColumnCount 2 and i = 1, HPAdvanceNext is called before any
                                    ' cell of that property is written.
                                    If sprHouseProperty_Sheet1.ColumnCount - 1 <= i Then
                                        HPAdvanceNext()
                                    End If
                                    ' The serial number is reset for each property. CoOwners and
                                    ' TenantDetails use whatever HPSNo has set earlier in the same
                                    ' property, so HPSNo must precede them in the XML.
                                    Dim intSlNo As Integer = 0
                                    For k As Integer = 0 To curNode.ChildNodes.Count - 1
                                        Dim subCurNode As XmlNode = curNode.ChildNodes(k)
                                        If subCurNode Is Nothing Then Continue For
                                        Select Case subCurNode.Name.Replace(strVar, "")
                                            Case "HPSNo"
                                                ' The serial text is converted implicitly to
                                                ' Integer; a non-numeric value raises an error and
                                                ' is skipped, keeping 0.
                                                intSlNo = subCurNode.ChildNodes(0).InnerText
                                            Case "AddressDetail"
                                                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = IIf(subCurNode.ChildNodes(0) Is Nothing = True, 0, subCurNode.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = IIf(subCurNode.ChildNodes(1) Is Nothing = True, 0, subCurNode.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = IIf(subCurNode.ChildNodes(2) Is Nothing = True, "", DecodeState(subCurNode.ChildNodes(2).InnerText))
                                                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = IIf(subCurNode.ChildNodes(3) Is Nothing = True, 0, subCurNode.ChildNodes(3).InnerText)
                                            ' This variant has an extra child at position 3, so
                                            ' column value row 3 is read from child 4 instead.
                                            Case "AddressDetailWithZipCode"
                                                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = IIf(subCurNode.ChildNodes(0) Is Nothing = True, 0, subCurNode.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = IIf(subCurNode.ChildNodes(1) Is Nothing = True, 0, subCurNode.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = IIf(subCurNode.ChildNodes(2) Is Nothing = True, "", DecodeState(subCurNode.ChildNodes(2).InnerText))
                                                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = IIf(subCurNode.ChildNodes(4) Is Nothing = True, 0, subCurNode.ChildNodes(4).InnerText)
                                            Case "PropCoOwnedFlg"
                                                ' Any text other than YES, including an empty
                                                ' element, stores False.
                                                If subCurNode.InnerText = "YES" Then
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = True
                                                Else
                                                    sprHouseProperty_Sheet1.Cells(4, i + 1).Value = False
                                                End If
                                            Case "AsseseeShareProperty"
                                                ' The percentage is stored as a fraction; "50"
                                                ' becomes 0.5. Val returns 0 for non-numeric text.
                                                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = Val(subCurNode.ChildNodes(0).InnerText) / 100
                                            Case "CoOwners"
                                                ' The sheet keeps one spare row beyond the last
                                                ' filled one. With RowCount 1 and j = 0, the test 0
                                                ' >= 0 adds a row, giving 2.
                                                If j >= (sprITR2CoOwnerProp_Sheet1.RowCount - 1) Then
                                                    sprITR2CoOwnerProp_Sheet1.RowCount += 1
                                                End If
                                                ' Column 0 links the co-owner to its property
                                                ' through the HPSNo serial, because co-owners of
                                                ' every property share one sheet.
                                                sprITR2CoOwnerProp_Sheet1.Cells(j, 0).Text = intSlNo
                                                sprITR2CoOwnerProp_Sheet1.Cells(j, 1).Text = IIf(subCurNode.ChildNodes(1) Is Nothing = True, 0, subCurNode.ChildNodes(1).InnerText)
                                                sprITR2CoOwnerProp_Sheet1.Cells(j, 2).Text = IIf(subCurNode.ChildNodes(2) Is Nothing = True, 0, subCurNode.ChildNodes(2).InnerText)
                                                ' The co-owner share is divided by 100 in the same
                                                ' way as the assessee's share, so 25 becomes 0.25.
                                                ' Child 0 of CoOwners is not read.
                                                sprITR2CoOwnerProp_Sheet1.Cells(j, 3).Text = IIf(subCurNode.ChildNodes(3) Is Nothing = True, 0, Val(subCurNode.ChildNodes(3).InnerText) / 100)
                                                j = j + 1
                                            Case "ifLetOut"
                                                ' Codes Y, N and D map to the three occupancy
                                                ' labels; any other code leaves row 6 unchanged.
                                                If subCurNode.InnerText = "Y" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let out"
                                                ElseIf subCurNode.InnerText = "N" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                                                ElseIf subCurNode.InnerText = "D" Then
                                                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Deemed let out"
                                                End If
                                            Case "TenantDetails"
                                                ' Each TenantDetails element fills the next row of
                                                ' the tenant sheet, tagged with the property's
                                                ' serial number.
                                                sprTenantDetails_Sheet1.Cells(intTenant, 0).Text = intSlNo
                                                sprTenantDetails_Sheet1.Cells(intTenant, 1).Text = IIf(subCurNode.ChildNodes(1) Is Nothing = True, "", subCurNode.ChildNodes(1).InnerText)
                                                ' The third column is filled only when the element
                                                ' has exactly three children; otherwise it keeps its
                                                ' previous text.
                                                If subCurNode.ChildNodes.Count = 3 Then sprTenantDetails_Sheet1.Cells(intTenant, 2).Text = IIf(subCurNode.ChildNodes(2) Is Nothing = True, "", subCurNode.ChildNodes(2).InnerText)
                                                intTenant = intTenant + 1
                                            Case "NameofTenant"
                                                sprHouseProperty_Sheet1.Cells(7, i + 1).Text = subCurNode.InnerText
                                            Case "PANofTenant"
                                                sprHouseProperty_Sheet1.Cells(8, i + 1).Text = subCurNode.InnerText
                                            Case "Rentdetails"
                                                ' The ten Rentdetails children map in order to rows
                                                ' 9 to 18 of the property's column, so child k goes
                                                ' to row k + 9.
                                                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = IIf(subCurNode.ChildNodes(0) Is Nothing = True, 0, subCurNode.ChildNodes(0).InnerText)
                                                sprHouseProperty_Sheet1.Cells(10, i + 1).Text = IIf(subCurNode.ChildNodes(1) Is Nothing = True, 0, subCurNode.ChildNodes(1).InnerText)
                                                sprHouseProperty_Sheet1.Cells(11, i + 1).Text = IIf(subCurNode.ChildNodes(2) Is Nothing = True, 0, subCurNode.ChildNodes(2).InnerText)
                                                sprHouseProperty_Sheet1.Cells(12, i + 1).Text = IIf(subCurNode.ChildNodes(3) Is Nothing = True, 0, subCurNode.ChildNodes(3).InnerText)
                                                sprHouseProperty_Sheet1.Cells(13, i + 1).Text = IIf(subCurNode.ChildNodes(4) Is Nothing = True, 0, subCurNode.ChildNodes(4).InnerText)
                                                sprHouseProperty_Sheet1.Cells(14, i + 1).Text = IIf(subCurNode.ChildNodes(5) Is Nothing = True, 0, subCurNode.ChildNodes(5).InnerText)
                                                sprHouseProperty_Sheet1.Cells(15, i + 1).Text = IIf(subCurNode.ChildNodes(6) Is Nothing = True, 0, subCurNode.ChildNodes(6).InnerText)
                                                sprHouseProperty_Sheet1.Cells(16, i + 1).Text = IIf(subCurNode.ChildNodes(7) Is Nothing = True, 0, subCurNode.ChildNodes(7).InnerText)
                                                sprHouseProperty_Sheet1.Cells(17, i + 1).Text = IIf(subCurNode.ChildNodes(8) Is Nothing = True, 0, subCurNode.ChildNodes(8).InnerText)
                                                sprHouseProperty_Sheet1.Cells(18, i + 1).Text = IIf(subCurNode.ChildNodes(9) Is Nothing = True, 0, subCurNode.ChildNodes(9).InnerText)
                                        End Select
                                    Next
                                End If

                            Case "RentOfEarlierYrSec25AandAA"
                                ' The section totals are copied as text after the property loop
                                ' and are not derived from the sheet.
                                txtRentEarlierYear.Text = curNode.InnerText

                            Case "RentArearsSec25BAfter30pcDeduct"
                                txtArrearsOfRent.Text = curNode.InnerText

                            Case "TotalIncomeChargeableUnHP"
                                txtHousePropIncome.Text = curNode.InnerText

                        End Select
                    End If
                Next
            End If
        End If
        ' The sheet's change handler is called directly with a new SpreadView of sprHouseProperty
        ' and cell row 0, column 1, as if that cell had just been edited.
        sprHouseProperty_Change(New Object, New ChangeEventArgs(New SpreadView(sprHouseProperty), 0, 1))
    End Sub
End Class
