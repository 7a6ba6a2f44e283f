' Loads an income-tax return XML document back into the frmITR7 form by walking one root element
' and copying the values it finds into text boxes, combo boxes, masked date fields and the
' sprAuditSec grid. ImportPartA_GEN1 finds the root with a namespace-aware XPath search, then
' dispatches on the local name of each direct child. OrgFirmInfo fills the assessee identity and
' address controls, each ProjectOrInstDtls element fills one grid row, and FilingStatus fills the
' return-filing controls. Code values from the XML are mapped back to the display text the combo
' boxes hold.
Imports System.Xml
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography.X509Certificates
Imports ElvaTec
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports NorraVio.GenerateXML
Imports NorraVio.CommonModule
Imports NorraVio.CommonForm
Imports NorraVio.TPITRMod1
Imports NorraVio.ImportXML

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the namespace prefix text (for example "ITR7:"). It is removed from every element
    ''' name before comparison, so the Case labels are written without it. If the root element
    ''' cannot be found, the form is left untouched. Elements whose names match no Case are ignored.
    ''' Text and comment nodes also match no Case, because their names are "#text" or "#comment".
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)


        ' Loop variables for the three levels of nesting: the root, its direct children, and their
        ' children.
        Dim ParentNode As XmlNode
        Dim ChildNode As XmlNode
        Dim ChildNode31 As XmlNode
        ' NodeCnt is the grid row that the next ProjectOrInstDtls element writes into. It counts
        ' only ProjectOrInstDtls elements, so other sibling elements interleaved between them do
        ' not leave gaps in the grid.
        Dim NodeCnt As Integer = 0

        ' The leading "//" searches the whole document, so the root may sit at any depth. If
        ' several elements share that name, only the first in document order is used.
        ParentNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ParentNode Is Nothing Then
            Return
        End If

        ' Only direct children of the root are examined here. Deeper levels are reached through
        ' the nested loops under each Case.
        If ParentNode.HasChildNodes = True Then
            For intNode As Integer = 0 To ParentNode.ChildNodes.Count - 1
                ChildNode = ParentNode.ChildNodes(intNode)
                If ChildNode Is Nothing Then
                    Continue For
                End If
                ' Replace strips every occurrence of strVar in the name, not only a leading one.
                ' An element written without the prefix still matches when it has the same local
                ' name.
                Select Case ChildNode.Name.Replace(strVar, "")
                    Case "OrgFirmInfo"

                        If ChildNode.HasChildNodes = True Then
                            For intChild As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                ChildNode31 = ChildNode.ChildNodes(intChild)
                                If ChildNode31 Is Nothing Then
                                    Continue For
                                End If
                                Select Case ChildNode31.Name.Replace(strVar, "")
                                    ' Only the SurNameOrOrgName part of the name is read. Any
                                    ' other name parts under AssesseeName are skipped.
                                    Case "AssesseeName"
                                        If ChildNode31.HasChildNodes = True Then
                                            Dim ChildNodeList312 As XmlNodeList = ChildNode31.ChildNodes
                                            For intName As Integer = 0 To ChildNodeList312.Count - 1
                                                Select Case ChildNodeList312(intName).Name.Replace(strVar, "")
                                                    Case "SurNameOrOrgName"
                                                        txtAssesseeName.Text = ChildNodeList312(intName).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "PAN"
                                        txtPAN.Text = ChildNode31.InnerText
                                    ' Every address and contact field lives under Address. Phone
                                    ' is one level deeper again, holding STDcode and PhoneNo.
                                    Case "Address"
                                        If ChildNode31.HasChildNodes = True Then
                                            Dim ChildNodeList312 As XmlNodeList = ChildNode31.ChildNodes
                                            For intAddr As Integer = 0 To ChildNodeList312.Count - 1
                                                If ChildNodeList312(intAddr) IsNot Nothing Then
                                                    Select Case ChildNodeList312(intAddr).Name.Replace(strVar, "")
                                                        Case "ResidenceNo"
                                                            txtAddress1.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "ResidenceName"
                                                            txtAddress2.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "RoadOrStreet"
                                                            txtAddress3.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "LocalityOrArea"
                                                            txtAddress4.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "CityOrTownOrDistrict"
                                                            txtCity.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "StateCode"
                                                            ' State and country are stored as codes in the XML.
                                                            ' The combo text is set to whatever DecodeState or
                                                            ' GetCountryName returns for that code, so the
                                                            ' returned text should match one of the combo items
                                                            ' for a selection to show.
                                                            cboState.Text = DecodeState(ChildNodeList312(intAddr).InnerText)
                                                        Case "CountryCode"
                                                            cboCountry.Text = GetCountryName(ChildNodeList312(intAddr).InnerText)
                                                        Case "PinCode"
                                                            txtPIN.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "ZipCode"
                                                            txtZipCode.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "Phone"
                                                            If ChildNodeList312(intAddr).HasChildNodes = True Then
                                                                Dim ChildNodeList3121 As XmlNodeList = ChildNodeList312(intAddr).ChildNodes
                                                                For intPhone As Integer = 0 To ChildNodeList3121.Count - 1
                                                                    If ChildNodeList3121(intPhone) IsNot Nothing Then
                                                                        Select Case ChildNodeList3121(intPhone).Name.Replace(strVar, "")
                                                                            Case "STDcode"
                                                                                txtSTDCode.Text = ChildNodeList3121(intPhone).InnerText
                                                                            Case "PhoneNo"
                                                                                txtPhoneNo.Text = ChildNodeList3121(intPhone).InnerText
                                                                        End Select
                                                                    End If
                                                                Next
                                                            End If
                                                        ' The primary and secondary mobile numbers each come
                                                        ' with their own country-code element. These four
                                                        ' elements fill four separate text boxes.
                                                        Case "CountryCodeMobile"
                                                            txtCountryCodeMobileNo1.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "MobileNo"
                                                            txtMobileNo1.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "CountryCodeMobileNoSec"
                                                            txtCountryCodeMobileNo2.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "MobileNoSec"
                                                            txtMobileNo2.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "EmailAddress"
                                                            txtEmail1.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "EmailAddressSecondary"
                                                            txtEmail2.Text = ChildNodeList312(intAddr).InnerText
                                                        Case "Fax"
                                                            txtFax.Text = ChildNodeList312(intAddr).InnerText
                                                    End Select
                                                End If
                                            Next
                                        End If
                                    Case "DateOFFormOrIncorp"
                                        ' The IsDate guard keeps text that is not a date from
                                        ' raising an exception. An invalid date simply leaves
                                        ' mskDOB unchanged. Valid dates are re-rendered as
                                        ' day/month/year, so "2015-04-01" becomes "01/04/2015".
                                        If IsDate(ChildNode31.InnerText) Then mskDOB.Text = CDate(ChildNode31.InnerText).ToString("dd/MM/yyyy")
                                    Case "StatusOrCompanyType"
                                        ' Numeric status codes "1" through "7" select the matching
                                        ' combo text. For example, "3" shows "Firm".
                                        Select Case ChildNode31.InnerText
                                            Case "1"
                                                cboStatus.Text = "Individual"
                                            Case "2"
                                                cboStatus.Text = "HUF"
                                            Case "3"
                                                cboStatus.Text = "Firm"
                                            Case "4"
                                                cboStatus.Text = "Local Authority"
                                            Case "5"
                                                cboStatus.Text = "AOP/BOI"
                                            Case "6"
                                                cboStatus.Text = "Artificial Juridical Person"
                                            Case "7"
                                                cboStatus.Text = "Company"
                                            Case Else
                                                ' An unrecognised status code clears the selection
                                                ' rather than keeping a value from a previous load.
                                                cboStatus.SelectedIndex = -1
                                        End Select
                                    Case "SubStatus"
                                        ' Sub-status codes select by position, so cboSubStatus
                                        ' items must stay in this order: "5i" is item 0 and "7ii"
                                        ' is item 5. An unknown code leaves the current selection
                                        ' as it was.
                                        Select Case ChildNode31.InnerText
                                            Case "5i"
                                                cboSubStatus.SelectedIndex = 0
                                            Case "5v"
                                                cboSubStatus.SelectedIndex = 1
                                            Case "5vi"
                                                cboSubStatus.SelectedIndex = 2
                                            Case "5vii"
                                                cboSubStatus.SelectedIndex = 3
                                            Case "7i"
                                                cboSubStatus.SelectedIndex = 4
                                            Case "7ii"
                                                cboSubStatus.SelectedIndex = 5
                                        End Select
                                End Select
                            Next
                        End If
                    ' Each ProjectOrInstDtls element becomes one grid row, and its children are
                    ' placed by fixed column index, 0 through 11.
                    Case "ProjectOrInstDtls"
                        ' The grid grows only by one row at a time, and only when the next index
                        ' is past the last row. For example, with RowCount 1, the first element
                        ' writes row 0 and NodeCnt becomes 1. The second element finds 1 > 0,
                        ' raises RowCount to 2, and writes row 1. Rows that already exist are
                        ' overwritten, not appended to.
                        If NodeCnt > sprAuditSec_Sheet1.RowCount - 1 Then
                            sprAuditSec_Sheet1.RowCount += 1
                        End If
                        If ChildNode.HasChildNodes = True Then
                            For intChild As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                ChildNode31 = ChildNode.ChildNodes(intChild)
                                If ChildNode31 IsNot Nothing Then
                                    Select Case ChildNode31.Name.Replace(strVar, "")
                                        Case "NameOfProjectOrInst"
                                            sprAuditSec_Sheet1.Cells.Item(NodeCnt, 0).Text = ChildNode31.InnerText
                                        Case "ActivityNature"
                                            sprAuditSec_Sheet1.Cells.Item(NodeCnt, 1).Text = ChildNode31.InnerText
                                        Case "ClassificationCode"
                                            ' The classification code cell shows the result of
                                            ' GetProjectCode for the code text, not the raw code.
                                            sprAuditSec_Sheet1.Cells.Item(NodeCnt, 2).Text = GetProjectCode(ChildNode31.InnerText)
                                        Case "AggAnnualReceipts"
                                            sprAuditSec_Sheet1.Cells.Item(NodeCnt, 3).Text = ChildNode31.InnerText
                                        Case "RegApprovalDate"
                                            ' Only valid dates are written. An invalid
                                            ' RegApprovalDate leaves that cell as it was.
                                            If IsDate(ChildNode31.InnerText) Then
                                                sprAuditSec_Sheet1.Cells.Item(NodeCnt, 4).Text = Format(CDate(ChildNode31.InnerText), "dd/MM/yyyy")
                                            End If
                                        Case "SectionRegistered"
                                            ' SectionRegistered, SecExemptionClaimed and OtherSec
                                            ' assign the raw string to the cell Value, while the
                                            ' other columns assign Text.
                                            sprAuditSec_Sheet1.Cells.Item(NodeCnt, 5).Value = ChildNode31.InnerText
                                        Case "OtherSectionRegistered"
                                            sprAuditSec_Sheet1.Cells.Item(NodeCnt, 6).Text = ChildNode31.InnerText
                                        Case "ApprovalRegistrationNo"
                                            sprAuditSec_Sheet1.Cells.Item(NodeCnt, 7).Text = ChildNode31.InnerText
                                        Case "ApprovingAuthority"
                                            sprAuditSec_Sheet1.Cells.Item(NodeCnt, 8).Text = ChildNode31.InnerText
                                        Case "SecExemptionClaimed"
                                            sprAuditSec_Sheet1.Cells.Item(NodeCnt, 9).Value = ChildNode31.InnerText
                                        Case "OtherSec"
                                            sprAuditSec_Sheet1.Cells.Item(NodeCnt, 10).Value = ChildNode31.InnerText
                                        Case "Address"
                                            ' InnerText joins the text of all descendants. If
                                            ' Address has child elements, their values end up
                                            ' concatenated in one cell with no separator.
                                            sprAuditSec_Sheet1.Cells.Item(NodeCnt, 11).Text = ChildNode31.InnerText
                                    End Select
                                End If
                            Next
                            ' NodeCnt advances only when the element had children. An empty
                            ' ProjectOrInstDtls may still add a row, but the next element writes
                            ' into that same row.
                            NodeCnt = NodeCnt + 1
                        End If

                    Case "FilingStatus"
                        If ChildNode.HasChildNodes = True Then
                            For intChild As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                ChildNode31 = ChildNode.ChildNodes(intChild)
                                If ChildNode31 IsNot Nothing Then
                                    Select Case ChildNode31.Name.Replace(strVar, "")
                                        ' ReturnFileSec is read by position, not by name. Child 0
                                        ' holds the section code, child 1 the furnished value, and
                                        ' child 2 an optional notice number.
                                        Case "ReturnFileSec"
                                            Dim intchildcode As Integer
                                            ' Each combo item is matched on its first two
                                            ' characters against the start of the section code.
                                            ' The loop does not stop at a match, so if two items
                                            ' share a prefix, the later one wins. Every item must
                                            ' be at least two characters long, or Substring raises
                                            ' an exception.
                                            For intchildcode = 0 To cboReturnCode.Items.Count - 1
                                                If ChildNode31.ChildNodes(0).InnerText.StartsWith(cboReturnCode.Items(intchildcode).ToString.Substring(0, 2)) Then
                                                    cboReturnCode.Text = cboReturnCode.Items(intchildcode).ToString
                                                End If
                                            Next
                                            ' XmlNodeList returns Nothing for an index past the
                                            ' end, which makes the third child optional. The first
                                            ' two children are read without that check, so
                                            ' ReturnFileSec must contain at least two child nodes.
                                            cboReturnFurnished.Text = ChildNode31.ChildNodes(1).InnerText
                                            If ChildNode31.ChildNodes(2) IsNot Nothing Then
                                                txtNoticeNo.Text = ChildNode31.ChildNodes(2).InnerText
                                            End If
                                        Case "DesigTaxOfficeInfo"
                                            ' Only the first child of DesigTaxOfficeInfo is read,
                                            ' and it fills the designation text box.
                                            txtAssDesignation.Text = ChildNode31.ChildNodes(0).InnerText
                                        Case "ReturnType"
                                            ' The change handler is detached while the text is
                                            ' set, so loading a value does not run the logic that
                                            ' a user's selection would trigger. It is reattached
                                            ' straight after. An unrecognised code leaves the
                                            ' previous return type showing.
                                            RemoveHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
                                            Select Case ChildNode31.InnerText
                                                Case "O"
                                                    cboReturnType.Text = "Original"
                                                Case "R"
                                                    cboReturnType.Text = "Revised"
                                                Case "T"
                                                    cboReturnType.Text = "Rectification"
                                                Case "C"
                                                    cboReturnType.Text = "Defective Return u/s139(9)"
                                            End Select
                                            AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
                                        Case "ReceiptNo"
                                            txtReceiptNo.Text = ChildNode31.InnerText
                                        Case "OrigRetFiledDate"
                                            ' Unlike the date fields guarded by IsDate, CDate is
                                            ' called directly here and for NoticeDateUnderSec.
                                            ' Text that is not a valid date raises an exception
                                            ' out of this method, and the remaining elements are
                                            ' not loaded.
                                            mskRetDate.Text = Format(CDate(ChildNode31.InnerText), "dd/MM/yyyy")
                                        Case "ResidentialStatus"
                                            Dim strstatus As String
                                            ' Only "NRI" gives Non-Resident. "RES", an empty value
                                            ' or any other code all show Resident.
                                            Select Case ChildNode31.InnerText
                                                Case "RES"
                                                    strstatus = "Resident"
                                                Case "NRI"
                                                    strstatus = "Non-Resident"
                                                Case Else
                                                    strstatus = "Resident"
                                            End Select
                                            cboResStatus.Text = strstatus
                                        Case "ClaimUS9090A91Flg"
                                            ' This flag is compared against "YES" exactly and
                                            ' case-sensitively. Any other value, including "Y" or
                                            ' "yes", shows "No".
                                            If ChildNode31.InnerText = "YES" Then
                                                cboFSI.Text = "Yes"
                                            Else
                                                cboFSI.Text = "No"
                                            End If
                                        Case "NotifiedUs94AFlg"
                                            ' This flag expects the single letter "Y". Every other
                                            ' value shows "No".
                                            If ChildNode31.InnerText = "Y" Then
                                                cbo94Act.Text = "Yes"
                                            Else
                                                cbo94Act.Text = "No"
                                            End If
                                        Case "NRI_PE"
                                            ' Here both "Y" and "N" are tested explicitly. Any
                                            ' other value leaves cboPEIndia unchanged, unlike the
                                            ' other flags, which fall back to "No".
                                            If ChildNode31.InnerText = "Y" Then
                                                cboPEIndia.Text = "Yes"
                                            ElseIf ChildNode31.InnerText = "N" Then
                                                cboPEIndia.Text = "No"
                                            End If
                                        Case "NoticeDateUnderSec"
                                            mskNoticeDate.Text = Format(CDate(ChildNode31.InnerText), "dd/MM/yyyy")
                                        Case "AsseseeRepFlg"
                                            ' A missing AsseseeRepFlg element leaves the combo as
                                            ' it was, while any present value other than "Y" sets
                                            ' "No".
                                            If ChildNode31.InnerText = "Y" Then
                                                cboCapacityReprYesNo.Text = "Yes"
                                            Else
                                                cboCapacityReprYesNo.Text = "No"
                                            End If
                                        Case "AssesseeRep"
                                            ' The representative's name, address and PAN are read
                                            ' by element name, so their order inside AssesseeRep
                                            ' does not matter.
                                            If ChildNode31.HasChildNodes = True Then
                                                Dim ChildNodeList321 As XmlNodeList = ChildNode31.ChildNodes
                                                For intRep As Integer = 0 To ChildNodeList321.Count - 1
                                                    If ChildNodeList321(intRep) IsNot Nothing Then
                                                        Select Case ChildNodeList321(intRep).Name.Replace(strVar, "")
                                                            Case "RepName"
                                                                txtReprName.Text = ChildNodeList321(intRep).InnerText
                                                            Case "RepAddress"
                                                                txtReprAddress.Text = ChildNodeList321(intRep).InnerText
                                                            Case "RepPAN"
                                                                mskReprPAN.Text = ChildNodeList321(intRep).InnerText
                                                        End Select
                                                    End If
                                                Next


                                            End If
                                    End Select
                                End If
                            Next
                        End If

                End Select
            Next
        End If

    End Sub

End Class
