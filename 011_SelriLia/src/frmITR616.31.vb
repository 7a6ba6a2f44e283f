' Fills the company return screen from an imported XML document and supports row, column and
' detail entry in several spreadsheet grids. ImportPartA_GEN1 finds one root element by a prefixed
' name, walks its OrgFirmInfo and FilingStatus children, strips the prefix from each element name
' before matching, and writes each value straight into text boxes, combo boxes, masked boxes and
' radio buttons. HPAdvanceNext adds one house-property column that copies the width, font, cell
' types and formulas of the column before it. The Advance handlers add a row when a grid advances
' forward. The balance-sheet button opens a detail panel, and confirming it writes the detail
' total back into the balance sheet.
Imports Microsoft.Office.Interop

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is put in front of RootNodeName in the XPath and removed from every child name with
    ''' Replace, so the Select Case labels match bare element names; Replace removes every
    ''' occurrence of strVar in a name, not only a leading one.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' Any statement that raises an error is skipped and the import carries on, so a malformed
        ' or partial element leaves only its own controls unchanged and no error reaches the
        ' caller.
        On Error Resume Next

        Dim XMLCol As Xml.XmlNode, XMLHead As Xml.XmlNode
        ' The "//" axis searches the whole document at any depth, and only the first matching
        ' element is used.
        XMLCol = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the root element is absent the form is left exactly as it was.
        If XMLCol Is Nothing Then Exit Sub
        If XMLCol.HasChildNodes Then
            For h As Integer = 0 To XMLCol.ChildNodes.Count - 1
                XMLHead = XMLCol.ChildNodes(h)
                If XMLHead Is Nothing Then Continue For
                ' Only OrgFirmInfo and FilingStatus children are read; any other child of the root
                ' is ignored.
                Select Case XMLHead.Name.Replace(strVar, "")
                    Case "OrgFirmInfo"
                        If XMLHead.HasChildNodes Then
                            For l As Integer = 0 To XMLHead.ChildNodes.Count - 1
                                Dim objC As Xml.XmlNode = XMLHead.ChildNodes(l)
                                If objC Is Nothing Then Continue For

                                Select Case objC.Name.Replace(strVar, "")
                                    Case "AssesseeName"
                                        If objC.HasChildNodes Then
                                            For x As Integer = 0 To objC.ChildNodes.Count - 1
                                                Select Case objC.ChildNodes(x).Name.Replace(strVar, "")
                                                    Case "SurNameOrOrgName"
                                                        ' SurNameOrOrgName and OrgOldName are nested one
                                                        ' level deeper, inside AssesseeName, so they are
                                                        ' matched in their own loop.
                                                        txtAssesseeName.Text = objC.ChildNodes(x).InnerText
                                                    Case "OrgOldName"
                                                        txtOldCompanyName.Text = objC.ChildNodes(x).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "PAN"
                                        txtPAN.Text = objC.InnerText
                                    Case "CINissuedByMCA"
                                        txtCIN.Text = objC.InnerText

                                    Case "Address"
                                        If objC.HasChildNodes Then
                                            For x As Integer = 0 To objC.ChildNodes.Count - 1
                                                If objC.ChildNodes(x) IsNot Nothing Then
                                                    Select Case objC.ChildNodes(x).Name.Replace(strVar, "")
                                                        Case "ResidenceNo"
                                                            txtAddress1.Text = objC.ChildNodes(x).InnerText
                                                        Case "ResidenceName"
                                                            txtAddress2.Text = objC.ChildNodes(x).InnerText
                                                        Case "RoadOrStreet"
                                                            txtAddress3.Text = objC.ChildNodes(x).InnerText
                                                        Case "LocalityOrArea"
                                                            txtAddress4.Text = objC.ChildNodes(x).InnerText
                                                        Case "CityOrTownOrDistrict"
                                                            txtCity.Text = objC.ChildNodes(x).InnerText
                                                        Case "StateCode"
                                                            ' The state code goes through DecodeState and the
                                                            ' result is set as the combo text, not as a selected
                                                            ' index.
                                                            cboState.Text = DecodeState(objC.ChildNodes(x).InnerText)
                                                        Case "CountryCode"
                                                            ' Handled like StateCode, with GetCountryName
                                                            ' turning the code into the combo text.
                                                            cboCountry.Text = GetCountryName(objC.ChildNodes(x).InnerText)
                                                        Case "PinCode"
                                                            txtPIN.Text = objC.ChildNodes(x).InnerText
                                                        Case "ZipCode"
                                                            txtZipCode.Text = objC.ChildNodes(x).InnerText
                                                        Case "Phone"
                                                            If objC.ChildNodes(x).HasChildNodes Then
                                                                ' Phone holds two nested parts, STDcode and PhoneNo,
                                                                ' which fill separate boxes.
                                                                For y As Integer = 0 To objC.ChildNodes(x).ChildNodes.Count - 1
                                                                    If objC.ChildNodes(x).ChildNodes(y) IsNot Nothing Then
                                                                        Select Case objC.ChildNodes(x).ChildNodes(y).Name.Replace(strVar, "")
                                                                            Case "STDcode"
                                                                                txtSTDCode.Text = objC.ChildNodes(x).ChildNodes(y).InnerText
                                                                            Case "PhoneNo"
                                                                                txtPhoneNo.Text = objC.ChildNodes(x).ChildNodes(y).InnerText
                                                                        End Select
                                                                    End If
                                                                Next
                                                            End If
                                                        Case "MobileNo"
                                                            txtMobileNo1.Text = objC.ChildNodes(x).InnerText
                                                        Case "MobileNoSec"
                                                            txtMobileNo2.Text = objC.ChildNodes(x).InnerText
                                                        Case "EmailAddress"
                                                            txtEmail1.Text = objC.ChildNodes(x).InnerText
                                                        Case "EmailAddressSecondary"
                                                            txtEmail2.Text = objC.ChildNodes(x).InnerText
                                                    End Select
                                                End If
                                            Next
                                        End If
                                    Case "DateOFFormOrIncorp"
                                        ' Text that IsDate rejects, including empty text, leaves
                                        ' mskDOB unchanged; parsed dates are rewritten as
                                        ' day/month/year, so "2015-04-01" becomes "01/04/2015".
                                        If IsDate(objC.InnerText) Then mskDOB.Text = CDate(objC.InnerText).ToString("dd/MM/yyyy")
                                    Case "DomesticCompFlg"
                                        ' The flag maps to a position in the combo list: "Y"
                                        ' selects item 0 and "N" item 1, and any other text clears
                                        ' the selection, so this depends on the order of the combo
                                        ' items.
                                        If objC.InnerText = "Y" Then
                                            cboCompanyType.SelectedIndex = 0
                                        ElseIf objC.InnerText = "N" Then
                                            cboCompanyType.SelectedIndex = 1
                                        Else
                                            cboCompanyType.SelectedIndex = -1
                                        End If
                                    Case "StatusOrCompanyType"
                                        ' "6" selects item 0 and "7" item 1; any other value
                                        ' clears the selection, so the combo items must stay in
                                        ' that order.
                                        If objC.InnerText = "6" Then
                                            cboStatus.SelectedIndex = 0
                                        ElseIf objC.InnerText = "7" Then
                                            cboStatus.SelectedIndex = 1
                                        Else
                                            cboStatus.SelectedIndex = -1
                                        End If
                                End Select
                            Next
                        End If
                    Case "FilingStatus"
                        If XMLHead.HasChildNodes Then
                            For j As Integer = 0 To XMLHead.ChildNodes.Count - 1
                                Dim objE As Xml.XmlNode = XMLHead.ChildNodes(j)
                                If objE Is Nothing Then Continue For

                                Select Case objE.Name.Replace(strVar, "")
                                    Case "DesigTaxOfficeInfo"
                                        ' Only the first child's text is read; if there is no
                                        ' child, the error is passed over and the box keeps its
                                        ' old value.
                                        txtAssDesignation.Text = objE.ChildNodes(0).InnerText
                                    Case "ReturnFileSec"
                                        If objE.HasChildNodes Then
                                            For k As Integer = 0 To objE.ChildNodes.Count - 1
                                                Select Case objE.ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "IncomeTaxSec"
                                                        For i As Integer = 0 To cboReturnCode.Items.Count - 1
                                                            ' Each combo item whose first two characters begin
                                                            ' the XML text overwrites the combo text, so the
                                                            ' last matching item wins. For example, an item
                                                            ' beginning "12" is picked for XML text "12(4)". An
                                                            ' item shorter than two characters raises an error
                                                            ' that is passed over.
                                                            If objE.ChildNodes(k).InnerText.StartsWith(cboReturnCode.Items.Item(i).ToString.Substring(0, 2)) Then cboReturnCode.Text = cboReturnCode.Items.Item(i).ToString
                                                        Next
                                                    Case "AckNoOriginalReturn"
                                                        ' ReceiptNo read directly under FilingStatus also
                                                        ' writes txtReceiptNo, so whichever of the two comes
                                                        ' later in the document decides the value.
                                                        txtReceiptNo.Text = objE.ChildNodes(k).InnerText
                                                    Case "NoticeNo"
                                                        txtNoticeNo.Text = objE.ChildNodes(k).InnerText
                                                    Case "NoticeDate"
                                                        ' NoticeDate can also appear directly under
                                                        ' FilingStatus; both write mskNoticeDate, and the
                                                        ' later one in document order wins.
                                                        If IsDate(objE.ChildNodes(k).InnerText) Then mskNoticeDate.Text = CDate(objE.ChildNodes(k).InnerText).ToString("dd/MM/yyyy")
                                                End Select
                                            Next
                                        End If
                                    Case "ReturnType"
                                        ' Only "O" and "R" are recognised; any other value leaves
                                        ' cboReturnType as it was.
                                        If objE.InnerText = "O" Then
                                            cboReturnType.Text = "Original"
                                        ElseIf objE.InnerText = "R" Then
                                            cboReturnType.Text = "Revised"
                                        End If
                                    Case "ReceiptNo"
                                        txtReceiptNo.Text = objE.InnerText
                                    Case "NoticeDate"
                                        If IsDate(objE.InnerText) Then mskNoticeDate.Text = CDate(objE.InnerText).ToString("dd/MM/yyyy")
                                    Case "OrigRetFiledDate"
                                        If IsDate(objE.InnerText) Then mskRetDate.Text = CDate(objE.InnerText).ToString("dd/MM/yyyy")
                                    Case "ResidentialStatus"
                                        ' Anything other than "NRI", including empty text, shows
                                        ' Resident.
                                        Select Case objE.InnerText
                                            Case "RES" : cboResStatus.Text = "Resident"
                                            Case "NRI" : cboResStatus.Text = "Non-Resident"
                                            Case Else : cboResStatus.Text = "Resident"
                                        End Select
                                    ' These flags compare the text exactly and case-sensitively
                                    ' with "Y", so "y", "N" or empty text all display "No".
                                    Case "Section115BA" : cbo115BA.Text = IIf(objE.InnerText = "Y", "Yes", "No")
                                    Case "GrossReceipt" : cboTurnOver.Text = IIf(objE.InnerText = "Y", "Yes", "No")
                                    Case "ResidentSec90" : cbo90A1.Text = IIf(objE.InnerText = "Y", "Yes", "No")
                                    Case "RegistratedLaw" : cboRegistratedLaw.Text = IIf(objE.InnerText = "Y", "Yes", "No")
                                    Case "IsIfsc" : cboIsIfsc.Text = IIf(objE.InnerText = "Y", "Yes", "No")
                                    Case "UnderLiquidation" : cboUnderLiquidation.Text = IIf(objE.InnerText = "Y", "Yes", "No")
                                    Case "NotifiedUs94AFlg"
                                        ' Any value other than "Y", including empty text, selects
                                        ' the No button.
                                        If objE.InnerText = "Y" Then
                                            rdo94AYes.Checked = True
                                        Else
                                            rdo94ANo.Checked = True
                                        End If
                                    Case "FiiFpiFlag"
                                        If objE.InnerText = "Y" Then
                                            cboFPI.Text = "Yes"
                                        Else
                                            cboFPI.Text = "No"
                                        End If

                                    Case "SebiRegnNo"
                                        ' The SEBI registration number is copied as plain text,
                                        ' whatever FiiFpiFlag says.
                                        txtSEBIRegNo.Text = objE.InnerText

                                    Case "AsseseeRepFlg"
                                        ' Any value other than "Y" selects rdoNo, so a missing or
                                        ' unknown flag still selects an answer.
                                        If objE.InnerText = "Y" Then
                                            rdoYes.Checked = True
                                        Else
                                            rdoNo.Checked = True
                                        End If
                                    Case "AssesseeRep"
                                        If objE.HasChildNodes Then
                                            For k As Integer = 0 To objE.ChildNodes.Count - 1
                                                If objE.ChildNodes(k) IsNot Nothing Then
                                                    Select Case objE.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "RepName" : txtReprName.Text = objE.ChildNodes(k).InnerText
                                                        Case "RepAddress" : txtReprAddress.Text = objE.ChildNodes(k).InnerText
                                                        ' The representative PAN goes into a masked box,
                                                        ' where the mask applies to the assigned text.
                                                        Case "RepPAN" : mskReprPAN.Text = objE.ChildNodes(k).InnerText
                                                    End Select
                                                End If
                                            Next
                                        End If
                                    Case "NRI_PE"
                                        ' Unlike the other Y/N flags, a value that is neither "Y"
                                        ' nor "N" leaves both radio buttons as they were.
                                        If objE.InnerText = "Y" Then
                                            rdoPEIndiaYes.Checked = True
                                        ElseIf objE.InnerText = "N" Then
                                            rdoPEIndiaNo.Checked = True
                                        End If
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Needs at least one existing column to copy from. With no columns, ColumnCount - 2 is -1 and
    ''' the copy statements fail and are skipped, leaving a bare new column.
    ''' </summary>
    Private Sub HPAdvanceNext()
        On Error Resume Next
        sprHouseProperty_Sheet1.ColumnCount += 1
        ' The new last column takes its width from the column before it, so it lines up with
        ' earlier columns.
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        ' CStr(1) is turned back into a number for the subtraction, so the label is the new column
        ' count minus one; going from 3 to 4 columns labels the new column "3".
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = CStr(sprHouseProperty_Sheet1.ColumnCount - CStr(1))
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font
        ' Only rows up to the last non-empty row get copied cell settings; rows below it keep the
        ' sheet defaults.
        For i As Integer = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            ' The formula text is assigned to the new cell as the same text as the previous
            ' column's cell.
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub

    ''' <summary>
    ''' When the grid advances forward, one row is appended so entry can go on; moving backward
    ''' changes nothing. The four handlers below follow the same pattern for their own sheets.
    ''' </summary>
    Private Sub sprAuditSec_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditSec.Advance
        If e.AdvanceNext = True Then sprAuditSec_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Appends a holding-status row on forward advance only, as the audit-section grid does.
    ''' </summary>
    Private Sub sprHoldingStatus_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHoldingStatus.Advance
        If e.AdvanceNext = True Then sprHoldingStatus_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Appends a business row on forward advance only.
    ''' </summary>
    Private Sub sprBusiness_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBusiness.Advance
        If e.AdvanceNext = True Then sprBusiness_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Appends a key-person row on forward advance only.
    ''' </summary>
    Private Sub sprKeyPersons_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprKeyPersons.Advance
        If e.AdvanceNext = True Then sprKeyPersons_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Appends a shareholder row on forward advance only.
    ''' </summary>
    Private Sub sprShareHolder_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprShareHolder.Advance
        If e.AdvanceNext = True Then sprShareHolder_Sheet1.RowCount += 1
    End Sub

    Private Sub sprBalanceSheet_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBalanceSheet.ButtonClicked
        ' Only the button cell at zero-based row 14, column 3 opens the panel; And evaluates both
        ' comparisons, which is harmless here.
        If e.Column = 3 And e.Row = 14 Then
            pnlBSDetails.Size = New Point(304, 150)
            ' The panel is placed 150 to the left of and 120 above the current mouse position, so
            ' it appears near the clicked button.
            pnlBSDetails.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
            pnlBSDetails.Visible = True
            ' BringToFront keeps the panel above the grid and other controls that share its
            ' container.
            pnlBSDetails.BringToFront()
        End If
    End Sub

    Private Sub btnBSDetails_Click(sender As Object, e As EventArgs) Handles btnBSDetails.Click
        ' Sums column 1 of the detail sheet. Val reads only the leading number in each cell and
        ' gives 0 for blank or non-numeric cells, so "12abc" adds 12. Blank rows before the last
        ' filled row add nothing.
        Dim TotVal As Double = 0.0
        For m As Integer = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
            TotVal += Val(sprBSDetails_Sheet1.Cells(m, 1).Value)
        Next
        ' The total goes into row 14, column 5, the same row as the button that opened the panel,
        ' replacing any value already there.
        sprBalanceSheet_Sheet1.Cells(14, 5).Value = TotVal
        ' The panel is only hidden and its rows are not cleared, so reopening it shows the earlier
        ' entries and confirming again re-totals them.
        pnlBSDetails.Visible = False
    End Sub

End Class
