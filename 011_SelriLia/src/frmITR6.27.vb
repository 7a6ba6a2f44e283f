' Loads the general-information part of an imported XML return into this form's controls, and
' handles the form's spreadsheet grids: it grows grids as the user types past the end, adds copied
' columns to the house property grid, and runs pop-up detail panels whose totals go back into the
' balance sheet and profit and loss grids. ImportPartA_GEN1 finds a single root element and walks
' its children by name. Each name is compared with the prefix strVar removed, so one set of Case
' labels serves either spelling. The detail panels follow a fixed cycle: a button cell in a grid
' shows a panel near the mouse, and the panel's own button sums column 1 of its sheet into column
' 5 of the row that opened it, then hides the panel.
Imports System.Xml
Imports FarPoint.Win.Spread

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is added in front of RootNodeName in the XPath and removed from every element name
    ''' before matching. Replace removes it wherever it occurs, not only at the start. For example,
    ''' with strVar "a:" an element named "a:PAN" compares as "PAN". Controls whose elements are
    ''' absent keep their current values, so importing does not clear the form first.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any failing step, such as a bad conversion or reading a child that does not exist, is
        ' skipped and the walk carries on. A bad element leaves only its own control unchanged
        ' instead of stopping the whole import.
        On Error Resume Next
        Dim ParentNode As XmlNode
        Dim xCNode As XmlNode   ''Used for Checking childodes of Child nodes
        ' "//" searches the whole document, and SelectSingleNode takes only the first match. nsmgr
        ' must resolve any prefix contained in strVar.
        ParentNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no matching root, nothing is imported and every control keeps what it had.
        If ParentNode Is Nothing Then Exit Sub
        If ParentNode.HasChildNodes Then
#Region " Fetching Child Nodes of GenenralInfo "
            Dim xCNode1 As XmlNode
            ' Children are read in document order, so if an element name repeats, the later
            ' occurrence overwrites the control set by the earlier one.
            For intChild As Integer = 0 To ParentNode.ChildNodes.Count - 1
                xCNode = ParentNode.ChildNodes(intChild)
                If Not xCNode Is Nothing Then
                    ' Only the two sections OrgFirmInfo and FilingStatus are read. Other children
                    ' of the root are passed over.
                    Select Case xCNode.Name.Replace(strVar, "")
                        Case "OrgFirmInfo"
                            If xCNode.HasChildNodes Then
                                For intGrandChild As Integer = 0 To xCNode.ChildNodes.Count - 1
                                    xCNode1 = xCNode.ChildNodes(intGrandChild)
                                    If Not xCNode1 Is Nothing Then
#Region " Fetching GrandChild Elements of OrgFirmInfo "
                                        Select Case xCNode1.Name.Replace(strVar, "")
                                            Case "AssesseeName"
                                                ' The name is split into sub-elements. Only the
                                                ' surname-or-organisation part and the old name are
                                                ' taken, each into its own text box.
                                                If xCNode1.HasChildNodes Then
                                                    For intChild1 As Integer = 0 To xCNode1.ChildNodes.Count - 1
                                                        Select Case xCNode1.ChildNodes(intChild1).Name.Replace(strVar, "")
                                                            Case "SurNameOrOrgName"
                                                                txtAssesseeName.Text = xCNode1.ChildNodes(intChild1).InnerText.ToString()
                                                            Case "OrgOldName"
                                                                txtOldCompanyName.Text = xCNode1.ChildNodes(intChild1).InnerText.ToString()
                                                        End Select
                                                    Next
                                                End If
                                            Case "PAN"
                                                txtPAN.Text = xCNode1.InnerText.ToString()
                                            Case "CINissuedByMCA"
                                                txtCIN.Text = xCNode1.InnerText.ToString()
                                            Case "Address"
                                                If xCNode1.HasChildNodes Then
                                                    Dim xCAddress1 As XmlNode
                                                    For intChild1 As Integer = 0 To xCNode1.ChildNodes.Count - 1
                                                        xCAddress1 = xCNode1.ChildNodes(intChild1)
                                                        If Not xCAddress1 Is Nothing Then
                                                            Select Case xCAddress1.Name.Replace(strVar, "")
                                                                Case "ResidenceNo"
                                                                    ' Each address part is written to one fixed control.
                                                                    ' The text is read through the index again, which
                                                                    ' gives the same node as xCAddress1.
                                                                    txtAddress1.Text = xCNode1.ChildNodes(intChild1).InnerText.ToString()
                                                                Case "ResidenceName"
                                                                    txtAddress2.Text = xCNode1.ChildNodes(intChild1).InnerText.ToString()
                                                                Case "RoadOrStreet"
                                                                    txtAddress3.Text = xCNode1.ChildNodes(intChild1).InnerText.ToString()
                                                                Case "LocalityOrArea"
                                                                    txtAddress4.Text = xCNode1.ChildNodes(intChild1).InnerText.ToString()
                                                                Case "CityOrTownOrDistrict"
                                                                    txtCity.Text = xCNode1.ChildNodes(intChild1).InnerText.ToString()
                                                                Case "StateCode"
                                                                    ' The state code is turned into display text by
                                                                    ' DecodeState, and that text is then set on the
                                                                    ' combo.
                                                                    cboState.Text = DecodeState(xCNode1.ChildNodes(intChild1).InnerText.ToString())
                                                                Case "CountryCode"
                                                                    ' The country code goes through GetCountryName in
                                                                    ' the same way before it is shown.
                                                                    cboCountry.Text = GetCountryName(xCNode1.ChildNodes(intChild1).InnerText.ToString())
                                                                Case "PinCode"
                                                                    txtPIN.Text = xCNode1.ChildNodes(intChild1).InnerText.ToString()
                                                                Case "Phone"
                                                                    ' Phone has nested children. The STD code and number
                                                                    ' go to separate boxes, and any other child is
                                                                    ' ignored.
                                                                    If xCNode1.ChildNodes(intChild1).HasChildNodes Then
                                                                        For intCA1 As Integer = 0 To xCNode1.ChildNodes(intChild1).ChildNodes.Count - 1
                                                                            If xCNode1.ChildNodes(intChild1).ChildNodes(intCA1) IsNot Nothing Then
                                                                                Select Case xCNode1.ChildNodes(intChild1).ChildNodes(intCA1).Name.Replace(strVar, "")
                                                                                    Case "STDcode"
                                                                                        txtSTDCode.Text = xCNode1.ChildNodes(intChild1).ChildNodes(intCA1).InnerText.ToString()
                                                                                    Case "PhoneNo"
                                                                                        txtPhoneNo.Text = xCNode1.ChildNodes(intChild1).ChildNodes(intCA1).InnerText.ToString()
                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If
                                                                Case "MobileNo"
                                                                    txtMobileNo1.Text = xCNode1.ChildNodes(intChild1).InnerText.ToString()
                                                                Case "MobileNoSec"
                                                                    txtMobileNo2.Text = xCNode1.ChildNodes(intChild1).InnerText.ToString()
                                                                Case "EmailAddress"
                                                                    txtEmail1.Text = xCNode1.ChildNodes(intChild1).InnerText.ToString()
                                                                Case "EmailAddressSecondary"
                                                                    txtEmail2.Text = xCNode1.ChildNodes(intChild1).InnerText.ToString()
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "DateOFFormOrIncorp"
                                                ' IsDate checks that the text parses under the
                                                ' current culture before CDate is used. The date is
                                                ' then rewritten as dd/MM/yyyy for the masked box,
                                                ' for example "2015-03-31" becomes "31/03/2015".
                                                ' Text that does not parse leaves the mask
                                                ' unchanged.
                                                If IsDate(CStr(xCNode1.InnerText)) Then
                                                    mskDOB.Text = CDate(xCNode1.InnerText).ToString("dd/MM/yyyy")
                                                End If

                                            Case "DomesticCompFlg"
                                                ' The flag is mapped to a combo position, which
                                                ' relies on the combo's item order: "Y" selects item
                                                ' 0, "N" selects item 1, and anything else clears
                                                ' the selection with -1.
                                                If xCNode1.InnerText = "Y" Then
                                                    cboCompanyType.SelectedIndex = 0
                                                ElseIf xCNode1.InnerText = "N" Then
                                                    cboCompanyType.SelectedIndex = 1
                                                Else
                                                    cboCompanyType.SelectedIndex = -1
                                                End If

                                            Case "StatusOrCompanyType" '6-Public,7-Private
                                                ' The code "6" selects item 0 and "7" selects item
                                                ' 1, following the order noted above. Any other
                                                ' value clears the selection.
                                                If xCNode1.InnerText = "6" Then
                                                    cboStatus.SelectedIndex = 0
                                                ElseIf xCNode1.InnerText = "7" Then
                                                    cboStatus.SelectedIndex = 1
                                                Else
                                                    cboStatus.SelectedIndex = -1
                                                End If
                                        End Select
#End Region
                                    End If
                                Next
                            End If
                        Case "FilingStatus"
                            If xCNode.HasChildNodes Then
                                For intGrandChild As Integer = 0 To xCNode.ChildNodes.Count - 1
                                    xCNode1 = xCNode.ChildNodes(intGrandChild)
                                    If Not xCNode1 Is Nothing Then
#Region " Fetching GrandChild Elements of FilingStatus "
                                        Select Case xCNode1.Name.Replace(strVar, "")
                                            Case "DesigTaxOfficeInfo"
                                                ' Only the first child's text is used. An element
                                                ' with no children makes ChildNodes(0) Nothing, and
                                                ' the resulting error is skipped, leaving the box
                                                ' unchanged.
                                                txtAssDesignation.Text = xCNode1.ChildNodes(0).InnerText
                                                'AO code is not found in the Constants file so the data is not being imported from the Xml
                                            Case "ReturnFileSec"
                                                If xCNode1.HasChildNodes Then
                                                    For intGrandChild1 As Integer = 0 To xCNode1.ChildNodes.Count - 1
                                                        Select Case xCNode1.ChildNodes(intGrandChild1).Name.Replace(strVar, "")
                                                            Case "IncomeTaxSec"
                                                                ' The return section is matched against the first
                                                                ' two characters of each combo item. For example,
                                                                ' text "11" selects an item beginning "11". The loop
                                                                ' does not stop at a match, so the last matching
                                                                ' item wins.
                                                                For intGC1 As Integer = 0 To cboReturnCode.Items.Count - 1
                                                                    If xCNode1.ChildNodes(intGrandChild1).InnerText.StartsWith(cboReturnCode.Items(intGC1).ToString.Substring(0, 2)) Then
                                                                        cboReturnCode.Text = cboReturnCode.Items(intGC1).ToString
                                                                    End If
                                                                Next
                                                            Case "AckNoOriginalReturn"
                                                                ' This writes the same box as the ReceiptNo case
                                                                ' below. Whichever of the two elements comes later
                                                                ' in the document decides the value.
                                                                txtReceiptNo.Text = xCNode1.ChildNodes(intGrandChild1).InnerText.ToString
                                                            Case "NoticeNo"
                                                                txtNoticeNo.Text = xCNode1.ChildNodes(intGrandChild1).InnerText.ToString
                                                            Case "NoticeDate"
                                                                If IsDate(CStr(xCNode1.ChildNodes(intGrandChild1).InnerText)) Then
                                                                    ' The notice date is accepted both here, nested
                                                                    ' under ReturnFileSec, and directly under
                                                                    ' FilingStatus. Both places use the same
                                                                    ' parse-and-reformat rule.
                                                                    mskNoticeDate.Text = CDate(xCNode1.ChildNodes(intGrandChild1).InnerText).ToString("dd/MM/yyyy")
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                            Case "ReturnType"
                                                ' Only "O" and "R" are recognised. Any other value
                                                ' leaves the return type combo as it was.
                                                If xCNode1.InnerText = "O" Then
                                                    cboReturnType.Text = "Original"
                                                ElseIf xCNode1.InnerText = "R" Then
                                                    cboReturnType.Text = "Revised"
                                                End If
                                            Case "ReceiptNo"
                                                txtReceiptNo.Text = xCNode1.InnerText
                                            Case "NoticeDate"
                                                If IsDate(CStr(xCNode1.InnerText)) Then
                                                    mskNoticeDate.Text = CDate(xCNode1.InnerText).ToString("dd/MM/yyyy")
                                                End If
                                            Case "OrigRetFiledDate"
                                                If IsDate(CStr(xCNode1.InnerText)) Then
                                                    mskRetDate.Text = CDate(xCNode1.InnerText).ToString("dd/MM/yyyy")
                                                End If
                                            Case "ResidentialStatus"
                                                ' "NRI" gives Non-Resident. "RES", an empty value
                                                ' and any unknown code all fall back to Resident.
                                                Select Case xCNode1.InnerText
                                                    Case "RES"
                                                        cboResStatus.Text = "Resident"
                                                    Case "NRI"
                                                        cboResStatus.Text = "Non-Resident"
                                                    Case Else
                                                        cboResStatus.Text = "Resident"
                                                End Select
                                            Case "NotifiedUs94AFlg"
                                                ' Only "Y" picks the Yes button. Every other value,
                                                ' including an empty one, picks No, so one of the
                                                ' pair is always checked once this element is
                                                ' present.
                                                If xCNode1.InnerText = "Y" Then
                                                    rdo94AYes.Checked = True
                                                Else
                                                    rdo94ANo.Checked = True
                                                End If
                                            Case "FiiFpiFlag"
                                                ' The FPI combo shows "Yes" only for "Y" and "No"
                                                ' for anything else.
                                                If xCNode1.InnerText = "Y" Then
                                                    cboFPI.Text = "Yes"
                                                Else
                                                    cboFPI.Text = "No"
                                                End If
                                            Case "SebiRegnNo"
                                                txtSEBIRegNo.Text = xCNode1.InnerText
                                            Case "AsseseeRepFlg"
                                                ' The representative flag uses the same
                                                ' Yes-only-on-"Y" rule. The representative details
                                                ' come from the separate AssesseeRep element.
                                                If xCNode1.InnerText = "Y" Then
                                                    rdoYes.Checked = True
                                                Else
                                                    rdoNo.Checked = True
                                                End If
                                            Case "AssesseeRep"
                                                If xCNode1.HasChildNodes Then
                                                    For intGrandChild1 As Integer = 0 To xCNode1.ChildNodes.Count - 1
                                                        If xCNode1.ChildNodes(intGrandChild1) IsNot Nothing Then
                                                            Select Case xCNode1.ChildNodes(intGrandChild1).Name.Replace(strVar, "")
                                                                Case "RepName"
                                                                    txtReprName.Text = xCNode1.ChildNodes(intGrandChild1).InnerText.ToString
                                                                Case "RepAddress"
                                                                    txtReprAddress.Text = xCNode1.ChildNodes(intGrandChild1).InnerText.ToString
                                                                Case "RepPAN"
                                                                    ' The representative PAN goes into a masked box, so
                                                                    ' text that does not fit the mask may not all show.
                                                                    mskReprPAN.Text = xCNode1.ChildNodes(intGrandChild1).InnerText.ToString
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "NRI_PE"
                                                ' This flag accepts only "Y" or "N". Any other value
                                                ' leaves both radio buttons as they were.
                                                If xCNode1.InnerText = "Y" Then
                                                    rdoPEIndiaYes.Checked = True
                                                ElseIf xCNode1.InnerText = "N" Then
                                                    rdoPEIndiaNo.Checked = True
                                                End If

                                        End Select
#End Region
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
#End Region
        End If
    End Sub

    ''' <summary>
    ''' Appends one column to the house property grid, using the current last column as a template.
    ''' Width and header font are copied, and the header label is the new column count minus 1:
    ''' going from 3 columns to 4 gives label "3". At least two columns must exist once the new one
    ''' is added, or the template reads fail and are skipped.
    ''' </summary>
    Private Sub HPAdvanceNext()
        On Error Resume Next
        sprHouseProperty_Sheet1.ColumnCount += 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = CStr(sprHouseProperty_Sheet1.ColumnCount - CDbl(1.ToString))
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font

        ' Only rows up to NonEmptyRowCount get the template's font, cell type and formula. Rows
        ' below the last non-empty row keep the defaults.
        For i As Integer = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            ' The formula text is copied exactly as written in the previous column's cell.
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub

    ''' <summary>
    ''' The Advance event fires when the user moves past the edge of the grid. On a forward move one
    ''' blank row is added so typing can carry on, and a backward move changes nothing.
    ''' </summary>
    Private Sub sprAuditSec_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAuditSec.Advance
        If e.AdvanceNext = True Then
            sprAuditSec_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Adds one row when the user advances forward past the last cell, in the same way as the audit
    ''' grid.
    ''' </summary>
    Private Sub sprHoldingStatus_Advance(sender As Object, e As AdvanceEventArgs) Handles sprHoldingStatus.Advance
        If e.AdvanceNext = True Then
            sprHoldingStatus_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Adds a row on a forward advance so business entries can keep going. A backward advance
    ''' leaves the grid alone.
    ''' </summary>
    Private Sub sprBusiness_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBusiness.Advance
        If e.AdvanceNext = True Then
            sprBusiness_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Grows the key persons grid by one row each time the user advances forward past its end.
    ''' </summary>
    Private Sub sprKeyPersons_Advance(sender As Object, e As AdvanceEventArgs) Handles sprKeyPersons.Advance
        If e.AdvanceNext = True Then
            sprKeyPersons_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Grows the shareholder grid by one row on each forward advance past its end.
    ''' </summary>
    Private Sub sprShareHolder_Advance(sender As Object, e As AdvanceEventArgs) Handles sprShareHolder.Advance
        If e.AdvanceNext = True Then
            sprShareHolder_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprBalanceSheet_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprBalanceSheet.ButtonClicked
        ' Only the button cell at row 14, column 3 opens the balance sheet detail panel. Clicks on
        ' other button cells are ignored.
        If e.Column = 3 And e.Row = 14 Then
            pnlBSDetails.Size = New Point(304, 150)
            ' The panel is placed 150 to the left of and 120 above the mouse position, so it
            ' appears near the clicked button.
            pnlBSDetails.Location = New Point(System.Windows.Forms.Control.MousePosition.X - 150, System.Windows.Forms.Control.MousePosition.Y - 120)
            pnlBSDetails.Visible = True
            pnlBSDetails.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Adds column 1 of every detail row up to the last non-empty one. Val turns text into a number
    ''' and gives 0 for non-numeric text, so 100, "abc" and 250.5 total 350.5. The result goes into
    ''' column 5 of row 14, the row whose button opened the panel.
    ''' </summary>
    Private Sub btnBSDetails_Click(sender As System.Object, e As System.EventArgs) Handles btnBSDetails.Click
        Dim Total As Double = 0
        For i As Integer = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
            Total += Val(sprBSDetails_Sheet1.Cells(i, 1).Value)
        Next
        sprBalanceSheet_Sheet1.Cells(14, 5).Value = Total
        pnlBSDetails.Visible = False
    End Sub

    Private Sub sprPLAccount_ButtonClicked(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccount.ButtonClicked
        Dim pnl As Panel = Nothing
        ' This maps button cells to panels: column 3 row 4 opens panel 1, column 2 row 25 opens
        ' panel 2, and column 1 rows 111 and 112 open panels 3 and 4. Any other cell leaves pnl as
        ' Nothing.
        Select Case e.Column
            Case 3
                If e.Row = 4 Then pnl = pnlPLDetails1
            Case 2
                If e.Row = 25 Then pnl = pnlPLDetails2
            Case 1
                Select Case e.Row
                    Case 111
                        pnl = pnlPLDetails3
                    Case 112
                        pnl = pnlPLDetails4
                End Select
        End Select

        ' A click outside the map exits here, so no panel is moved or shown.
        If pnl Is Nothing Then Exit Sub
        pnl.Size = New Point(304, 150)
        ' Each panel is put at the mouse position, shifted 150 left and 100 up, and brought to the
        ' front over the grid.
        pnl.Location = New Point(System.Windows.Forms.Control.MousePosition.X - 150, System.Windows.Forms.Control.MousePosition.Y - 100)
        pnl.Visible = True
        pnl.BringToFront()
    End Sub

    ''' <summary>
    ''' Shared by the four detail buttons. Column 1 of the given detail sheet is summed with Val,
    ''' and the total overwrites column 5 of DetailRow in the profit and loss grid. DetailRow must
    ''' be the same row that opened the panel in the button map.
    ''' </summary>
    Private Sub TotalPLDetails(Spread As FarPoint.Win.Spread.SheetView, DetailRow As Integer)
        Dim Total As Double = 0
        ' Blank rows before the last non-empty row add 0 through Val, so gaps in the detail list
        ' do not change the total.
        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            Total += Val(Spread.Cells(i, 1).Value)
        Next
        sprPLAccount_Sheet1.Cells(DetailRow, 5).Value = Total
    End Sub

    Private Sub btnPLDetails1_Click(sender As System.Object, e As System.EventArgs) Handles btnPLDetails1.Click
        ' Panel 1 belongs to row 4, so its total goes back to row 4 before the panel is hidden.
        TotalPLDetails(sprPLDetails1_Sheet1, 4)
        pnlPLDetails1.Visible = False
    End Sub

    Private Sub btnPLDetails2_Click(sender As System.Object, e As System.EventArgs) Handles btnPLDetails2.Click
        ' Panel 2 was opened from row 25, so its total is written to row 25.
        TotalPLDetails(sprPLDetails2_Sheet1, 25)
        pnlPLDetails2.Visible = False
    End Sub

    Private Sub btnPLDetails3_Click(sender As System.Object, e As System.EventArgs) Handles btnPLDetails3.Click
        ' Panel 3 was opened from row 111, so its total is written to row 111.
        TotalPLDetails(sprPLDetails3_Sheet1, 111)
        pnlPLDetails3.Visible = False
    End Sub

    Private Sub btnPLDetails4_Click(sender As System.Object, e As System.EventArgs) Handles btnPLDetails4.Click
        ' Panel 4 was opened from row 112, so its total is written to row 112, and the panel is
        ' then hidden.
        TotalPLDetails(sprPLDetails4_Sheet1, 112)
        pnlPLDetails4.Visible = False
    End Sub
End Class
