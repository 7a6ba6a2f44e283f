' Copies one section of a return XML document into this form's controls. ImportPartA_GEN1 finds
' the section with a single XPath query. It then walks the child elements level by level and picks
' each field by its element name with the prefix text removed. The fields go into text boxes,
' combo boxes, radio buttons and two grid sheets. Personal details and filing status take two
' separate branches, and the repeating director and unlisted-share records fill grid rows one by
' one. No control is cleared first, so a control whose element is missing keeps whatever value it
' held before the import.
Imports System.Xml
Imports System.Xml.XPath
Imports ElvaTec
Imports FarPoint.Win.Spread
Imports System.Xml.Serialization
Partial Public Class frmITR2_19
    Inherits Form

    ''' <summary>
    ''' Fills the form from the first element matching strVar &amp; RootNodeName. strVar is the
    ''' prefix text that is stripped from every element name before matching. nsmgr must map that
    ''' prefix when strVar holds one, or SelectSingleNode cannot resolve the path. Neither ByRef
    ''' argument is reassigned here.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' The leading "//" searches the whole document and returns only the first match. For
        ' example, strVar "p:" and RootNodeName "Root" build "//p:Root". If nothing matches, the
        ' method does nothing and every control keeps its value.
        Dim PARTAGEN1 As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If PARTAGEN1 IsNot Nothing Then

            ' Only direct children of the section are dispatched here. An unrecognised child name
            ' falls through the Select Case silently, so unknown or extra elements are ignored
            ' rather than rejected.
            If PARTAGEN1.HasChildNodes Then
                Dim xNode As XmlNode
                For i As Integer = 0 To PARTAGEN1.ChildNodes.Count - 1
                    xNode = CType(PARTAGEN1.ChildNodes(i), XmlNode)
                    If xNode IsNot Nothing Then
                        ' Replace removes every occurrence of strVar in the name, not only a
                        ' leading one. With strVar "p:", the name "p:PersonalInfo" becomes
                        ' "PersonalInfo" and matches the case below.
                        Select Case xNode.Name.Replace(strVar, "")
                            ' Personal details are a second level of nesting. Each grandchild is
                            ' matched by its own stripped name, so the order of elements inside
                            ' PersonalInfo does not matter.
                            Case "PersonalInfo"
                                If xNode.HasChildNodes Then
                                    Dim xPInfoNode As XmlNode
                                    For j As Integer = 0 To xNode.ChildNodes.Count - 1
                                        xPInfoNode = CType(xNode.ChildNodes(j), XmlNode)
                                        If xPInfoNode IsNot Nothing Then
                                            Select Case xPInfoNode.Name.Replace(strVar, "")
                                                Case "AssesseeName"
                                                    ' Only the three name parts are picked up. An
                                                    ' element that occurs more than once overwrites the
                                                    ' text box, so the last occurrence wins.
                                                    If xPInfoNode.HasChildNodes Then
                                                        For k As Integer = 0 To xPInfoNode.ChildNodes.Count - 1
                                                            Select Case xPInfoNode.ChildNodes.Item(k).Name.Replace(strVar, "")
                                                                Case "FirstName" : Me.txtFirstName.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                Case "MiddleName" : Me.txtMiddleName.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                Case "SurNameOrOrgName" : Me.txtLastName.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                            End Select
                                                        Next
                                                    End If

                                                Case "PAN" : Me.txtPAN.Text = xPInfoNode.InnerText
                                                ' The address element carries contact details as
                                                ' well as the postal address. Each child goes to its
                                                ' own control, and phone numbers sit one level
                                                ' deeper.
                                                Case "Address"
                                                    If xPInfoNode.HasChildNodes Then
                                                        For k As Integer = 0 To xPInfoNode.ChildNodes.Count - 1
                                                            If xPInfoNode.ChildNodes.Item(k) IsNot Nothing Then
                                                                Select Case CType(xPInfoNode.ChildNodes.Item(k), XmlNode).Name.Replace(strVar, "")
                                                                    Case "ResidenceNo" : Me.txtAddress1.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                    Case "ResidenceName" : Me.txtAddress2.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                    Case "RoadOrStreet" : Me.txtAddress3.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                    Case "LocalityOrArea" : Me.txtAddress4.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                    Case "CityOrTownOrDistrict" : Me.txtCity.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                    ' The state and country codes are not shown raw.
                                                                    ' They pass through DecodeState and GetCountryName,
                                                                    ' and the returned text is assigned to the combo's
                                                                    ' Text.
                                                                    Case "StateCode" : Me.cboState.Text = DecodeState(CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText)
                                                                    Case "CountryCode" : Me.cboCountry.Text = GetCountryName(CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText)
                                                                    Case "PinCode" : Me.txtPIN.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                    Case "ZipCode" : Me.txtZipCode.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                    ' Phone is a nested element whose STDcode and
                                                                    ' PhoneNo children fill two separate text boxes.
                                                                    Case "Phone"
                                                                        If CType(xPInfoNode.ChildNodes.Item(k), XmlNode).HasChildNodes Then
                                                                            For k1 As Integer = 0 To CType(xPInfoNode.ChildNodes.Item(k), XmlNode).ChildNodes.Count - 1
                                                                                If CType(xPInfoNode.ChildNodes.Item(k), XmlNode).ChildNodes.Item(k1) IsNot Nothing Then
                                                                                    Select Case CType(xPInfoNode.ChildNodes.Item(k), XmlNode).ChildNodes.Item(k1).Name.Replace(strVar, "")
                                                                                        Case "STDcode" : Me.txtSTDCode.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).ChildNodes.Item(k1).InnerText
                                                                                        Case "PhoneNo" : Me.txtPhoneNo.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).ChildNodes.Item(k1).InnerText
                                                                                    End Select
                                                                                End If
                                                                            Next
                                                                        End If
                                                                    Case "CountryCodeMobile" : Me.txtMobileNoCountryCode1.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                    Case "MobileNo" : Me.txtMobileNo1.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                    Case "CountryCodeMobileNoSec" : Me.txtMobileNoCountryCode2.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                    Case "MobileNoSec" : Me.txtMobileNo2.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                    Case "EmailAddress" : Me.txtEmail1.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                    Case "EmailAddressSec" : Me.txtEmail2.Text = CType(xPInfoNode.ChildNodes.Item(k), XmlNode).InnerText
                                                                End Select
                                                            End If
                                                        Next
                                                    End If
                                                ' The empty check stops CDate from throwing on a
                                                ' blank date of birth. CDate parses using the
                                                ' current culture, and Format rewrites the result as
                                                ' day/month/year, so "1980-04-15" shows as
                                                ' "15/04/1980".
                                                Case "DOB" : If xPInfoNode.InnerText <> "" Then Me.mskDOB.Text = Format(CDate(xPInfoNode.InnerText), "dd/MM/yyyy")
                                                ' Only the exact value "I" selects Individual. Any
                                                ' other text, including an empty element, selects
                                                ' HUF.
                                                Case "Status" : If xPInfoNode.InnerText = "I" Then Me.cboStatus.Text = "Individual" Else Me.cboStatus.Text = "HUF"
                                                Case "AadhaarCardNo" : Me.txtAadharNo.Text = xPInfoNode.InnerText
                                                Case "AadhaarEnrolmentId" : Me.txtAadharId.Text = xPInfoNode.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                            ' The filing status section is the second branch. It fills return
                            ' type, dates, residency, representative, directorship and
                            ' unlisted-share details.
                            Case "FilingStatus"
                                If xNode.HasChildNodes Then
                                    Dim xFSNode As XmlNode
                                    For iFS As Integer = 0 To xNode.ChildNodes.Count - 1
                                        xFSNode = CType(xNode.ChildNodes(iFS), XmlNode)
                                        If xFSNode IsNot Nothing Then
                                            Select Case xFSNode.Name.Replace(strVar, "")
                                                Case "ReturnFileSec"
                                                    ' The combo holds no separate code column, so the
                                                    ' match uses the first two characters of each item.
                                                    ' For example, element text "12" matches an item
                                                    ' beginning "12". All items are scanned and the last
                                                    ' match wins. An item shorter than two characters
                                                    ' makes Substring throw.
                                                    For iR As Integer = 0 To Me.cboReturnCode.Items.Count - 1
                                                        If xFSNode.InnerText.StartsWith(Me.cboReturnCode.Items(iR).ToString.Substring(0, 2)) Then Me.cboReturnCode.Text = Me.cboReturnCode.Items(iR).ToString
                                                    Next
                                                ' Unlike DOB, this date has no empty-text check, so
                                                ' a blank or unparsable value makes CDate throw and
                                                ' ends the import at this point.
                                                Case "NoticeDate" : Me.mskNoticeDate.Text = Format(CDate(xFSNode.InnerText), "dd/MM/yyyy")
                                                Case "ReceiptNo" : Me.txtReceiptNo.Text = xFSNode.InnerText
                                                ' This date is also converted without a blank check,
                                                ' so bad text stops the remaining fields from being
                                                ' read.
                                                Case "OrigRetFiledDate" : Me.mskRetDate.Text = Format(CDate(xFSNode.InnerText), "dd/MM/yyyy")
                                                ' This element writes the same masked box as
                                                ' NoticeDate. When both are present, whichever comes
                                                ' later in the document overwrites the other.
                                                Case "NoticeDateUnderSec"
                                                    Me.mskNoticeDate.Text = Format(CDate(xFSNode.InnerText), "dd/MM/yyyy")
                                                Case "ResidentialStatus"
                                                    ' Codes map to the combo's display texts. An unknown
                                                    ' or empty code falls back to Resident rather than
                                                    ' leaving the previous selection.
                                                    Select Case xFSNode.InnerText
                                                        Case "RES" : Me.cboResStatus.Text = "Resident"
                                                        Case "NRI" : Me.cboResStatus.Text = "Non-Resident"
                                                        Case "NOR" : Me.cboResStatus.Text = "R-NOR"
                                                        Case Else : Me.cboResStatus.Text = "Resident"
                                                    End Select
                                                Case "ConditionsResStatus"

                                                    ' The mapping goes by index, not by text. Codes 1, 3
                                                    ' and 5 select the first item, and codes 2 and 4
                                                    ' select the second. Any other value leaves the
                                                    ' current selection unchanged.
                                                    Select Case xFSNode.InnerText
                                                        Case "1" : Me.cboSubResident.SelectedIndex = 0
                                                        Case "2" : Me.cboSubResident.SelectedIndex = 1
                                                        Case "3" : Me.cboSubResident.SelectedIndex = 0
                                                        Case "4" : Me.cboSubResident.SelectedIndex = 1
                                                        Case "5" : Me.cboSubResident.SelectedIndex = 0
                                                    End Select
                                                Case "JurisdictionResPrevYr"
                                                    If xFSNode.HasChildNodes Then
                                                        ' Only the first child is examined, so just one
                                                        ' jurisdiction and TIN pair is imported even if the
                                                        ' element repeats.
                                                        Select Case xFSNode.ChildNodes(0).Name.Replace(strVar, "")
                                                            Case "JurisdictionResPrevYrDtls"
                                                                If xFSNode.ChildNodes(0).HasChildNodes Then
                                                                    For jRes As Int16 = 0 To xFSNode.ChildNodes(0).ChildNodes.Count - 1
                                                                        Select Case xFSNode.ChildNodes(0).ChildNodes(jRes).Name.Replace(strVar, "")
                                                                            ' The combo text is built as the country name
                                                                            ' followed by a hyphen and the raw code. For
                                                                            ' example, a lookup returning N for code C gives
                                                                            ' "N-C".
                                                                            Case "JurisdictionResidence" : Me.cboNonResJuri.Text = GetCountryName(xFSNode.ChildNodes(0).ChildNodes(jRes).InnerText) & "-" & xFSNode.ChildNodes(0).ChildNodes(jRes).InnerText
                                                                            Case "TIN" : Me.txtNonResTIN.Text = xFSNode.ChildNodes(0).ChildNodes(jRes).InnerText
                                                                        End Select
                                                                    Next
                                                                End If
                                                        End Select

                                                    End If
                                                ' The stay counts are copied as raw text. The second
                                                ' one goes into txtNonResTIN2.
                                                Case "TotalPrStayIndiaPrevYr" : Me.txtNonResPeriod.Text = xFSNode.InnerText
                                                Case "TotalPrStayIndia4PrecYr" : Me.txtNonResTIN2.Text = xFSNode.InnerText
                                                ' Any value other than "Y", including empty, shows
                                                ' as "No".
                                                Case "BenefitUs115HFlg" : Me.cboBenefitUs115HFlg.Text = If(xFSNode.InnerText = "Y", "Yes", "No")

                                                Case "AsseseeRepFlg"
                                                    ' Exactly one of the two radio buttons is checked.
                                                    ' Anything other than "Y" checks rdoNo.
                                                    If xFSNode.InnerText = "Y" Then Me.rdoYes.Checked = True Else Me.rdoNo.Checked = True

                                                ' Representative details are read from child
                                                ' elements in any order. Missing children leave
                                                ' their controls untouched.
                                                Case "AssesseeRep"
                                                    If xFSNode.HasChildNodes Then
                                                        For kR As Integer = 0 To xFSNode.ChildNodes.Count - 1
                                                            If xFSNode.ChildNodes(kR) IsNot Nothing Then
                                                                Select Case xFSNode.ChildNodes(kR).Name.Replace(strVar, "")
                                                                    Case "RepName" : Me.txtReprName.Text = xFSNode.ChildNodes(kR).InnerText
                                                                    Case "RepCapacity"
                                                                        ' The capacity letters L, M, G and O map to indexes
                                                                        ' 0 to 3 by position in the combo. Any other letter
                                                                        ' leaves the selection unchanged, so the combo's
                                                                        ' item order must stay in step with this mapping.
                                                                        If xFSNode.ChildNodes(kR).InnerText = "L" Then
                                                                            Me.cboRepCapacity.SelectedIndex = 0
                                                                        ElseIf xFSNode.ChildNodes(kR).InnerText = "M" Then
                                                                            Me.cboRepCapacity.SelectedIndex = 1
                                                                        ElseIf xFSNode.ChildNodes(kR).InnerText = "G" Then
                                                                            Me.cboRepCapacity.SelectedIndex = 2
                                                                        ElseIf xFSNode.ChildNodes(kR).InnerText = "O" Then
                                                                            Me.cboRepCapacity.SelectedIndex = 3
                                                                        End If
                                                                    Case "RepAddress" : Me.txtReprAddress.Text = xFSNode.ChildNodes(kR).InnerText
                                                                    Case "RepPAN" : Me.mskReprPAN.Text = xFSNode.ChildNodes(kR).InnerText

                                                                End Select
                                                            End If

                                                        Next
                                                    End If

                                                ' Unlike the other Yes/No flags, only "Y" or "N"
                                                ' changes the combo. Empty or other text keeps the
                                                ' earlier choice.
                                                Case "PortugeseCC5A"
                                                    If xFSNode.InnerText = "Y" Then
                                                        Me.cboCivilCode.Text = "Yes"
                                                    ElseIf xFSNode.InnerText = "N" Then
                                                        Me.cboCivilCode.Text = "No"
                                                    End If
                                                ' IIf evaluates both branches and returns an Object
                                                ' that is converted to text here. Any value but "Y"
                                                ' yields "No".
                                                Case "CompDirectorPrvYrFlg" : Me.cboDirector.Text = IIf(xFSNode.InnerText = "Y", "Yes", "No")
                                                ' Each detail record becomes one grid row, starting
                                                ' at row 0. Rows already in the sheet are
                                                ' overwritten, not cleared, so stale cells survive
                                                ' where a record lacks an element.
                                                Case "CompDirectorPrvYr"
                                                    If xFSNode.HasChildNodes Then
                                                        ' inode counts only records that were actually
                                                        ' written. It can lag behind i1 when a child has
                                                        ' another name or no content.
                                                        Dim inode As Short = 0
                                                        For i1 As Short = 0 To xFSNode.ChildNodes.Count - 1
                                                            ' The sheet is grown before each child is examined,
                                                            ' whenever the write row reaches the last row. This
                                                            ' keeps one spare row at the bottom. For example,
                                                            ' with RowCount 1 and inode 0, RowCount becomes 2
                                                            ' and row 0 is written. On the next record, inode 1
                                                            ' meets 1, so RowCount becomes 3.
                                                            If inode >= Me.sprDirector_Sheet1.RowCount - 1 Then
                                                                Me.sprDirector_Sheet1.RowCount += 1
                                                            End If

                                                            Select Case xFSNode.ChildNodes(i1).Name.Replace(strVar, "")
                                                                Case "CompDirectorPrvYrDtls"
                                                                    If xFSNode.ChildNodes(i1).HasChildNodes Then
                                                                        ' Columns are fixed by element name: 0 company name,
                                                                        ' 1 company type, 2 PAN, 3 share type and 4 DIN.
                                                                        ' Element order inside a record does not matter.
                                                                        For j1 As Short = 0 To xFSNode.ChildNodes(i1).ChildNodes.Count - 1
                                                                            Select Case xFSNode.ChildNodes(i1).ChildNodes(j1).Name.Replace(strVar, "")
                                                                                Case "NameOfCompany"
                                                                                    Me.sprDirector_Sheet1.Cells(inode, 0).Value = xFSNode.ChildNodes(i1).ChildNodes(j1).InnerText
                                                                                Case "CompanyType"
                                                                                    Me.sprDirector_Sheet1.Cells(inode, 1).Value = xFSNode.ChildNodes(i1).ChildNodes(j1).InnerText
                                                                                Case "PAN"
                                                                                    Me.sprDirector_Sheet1.Cells(inode, 2).Text = xFSNode.ChildNodes(i1).ChildNodes(j1).InnerText
                                                                                Case "SharesTypes"
                                                                                    Me.sprDirector_Sheet1.Cells(inode, 3).Value = xFSNode.ChildNodes(i1).ChildNodes(j1).InnerText
                                                                                Case "DIN"
                                                                                    Me.sprDirector_Sheet1.Cells(inode, 4).Text = xFSNode.ChildNodes(i1).ChildNodes(j1).InnerText
                                                                            End Select
                                                                        Next
                                                                        ' The row advances only after a record with content
                                                                        ' has been written, so empty records take no row.
                                                                        inode += 1
                                                                    End If
                                                            End Select
                                                        Next
                                                    End If

                                                ' As with the director flag, any value but "Y" sets
                                                ' "No".
                                                Case "HeldUnlistedEqShrPrYrFlg"
                                                    Me.cboUnlisted.Text = IIf(xFSNode.InnerText = "Y", "Yes", "No")

                                                ' This follows the same row-filling scheme as the
                                                ' director grid. It uses its own counter inode2 and
                                                ' grows sprUnlisted_Sheet1 so that a spare row
                                                ' remains.
                                                Case "HeldUnlistedEqShrPrYr"
                                                    If xFSNode.HasChildNodes Then
                                                        Dim inode2 As Short = 0
                                                        For i2 As Short = 0 To xFSNode.ChildNodes.Count - 1
                                                            ' Growth is checked for every child, including ones
                                                            ' that are not detail records. A row may therefore
                                                            ' be added without being written.
                                                            If inode2 >= Me.sprUnlisted_Sheet1.RowCount - 1 Then
                                                                Me.sprUnlisted_Sheet1.RowCount += 1
                                                            End If

                                                            Select Case xFSNode.ChildNodes(i2).Name.Replace(strVar, "")
                                                                Case "HeldUnlistedEqShrPrYrDtls"
                                                                    If xFSNode.ChildNodes(i2).HasChildNodes Then
                                                                        ' Fourteen columns, 0 to 13, hold the opening
                                                                        ' balance, acquisitions, transfers and closing
                                                                        ' balance of each holding. Numbers are copied as raw
                                                                        ' text without conversion.
                                                                        For j2 As Short = 0 To xFSNode.ChildNodes(i2).ChildNodes.Count - 1
                                                                            Select Case xFSNode.ChildNodes(i2).ChildNodes(j2).Name.Replace(strVar, "")
                                                                                Case "NameOfCompany" : Me.sprUnlisted_Sheet1.Cells(inode2, 0).Text = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                                Case "CompanyType" : Me.sprUnlisted_Sheet1.Cells(inode2, 1).Value = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                                Case "PAN" : Me.sprUnlisted_Sheet1.Cells(inode2, 2).Text = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                                Case "OpngBalNumberOfShares" : Me.sprUnlisted_Sheet1.Cells(inode2, 3).Value = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                                Case "OpngBalCostOfAcquisition" : Me.sprUnlisted_Sheet1.Cells(inode2, 4).Text = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                                Case "ShrAcqDurYrNumberOfShares" : Me.sprUnlisted_Sheet1.Cells(inode2, 5).Text = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                                ' The purchase date is converted only when it is
                                                                                ' non-empty. Non-empty text CDate cannot parse still
                                                                                ' throws, which ends the import.
                                                                                Case "DateOfSubscrPurchase" : If xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText <> "" Then Me.sprUnlisted_Sheet1.Cells(inode2, 6).Text = Format(CDate(xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText), "dd/MM/yyyy")
                                                                                Case "FaceValuePerShare" : Me.sprUnlisted_Sheet1.Cells(inode2, 7).Text = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                                Case "IssuePricePerShare" : Me.sprUnlisted_Sheet1.Cells(inode2, 8).Text = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                                Case "PurchasePricePerShare" : Me.sprUnlisted_Sheet1.Cells(inode2, 9).Text = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                                Case "ShrTrnfNumberOfShares" : Me.sprUnlisted_Sheet1.Cells(inode2, 10).Text = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                                Case "ShrTrnfSaleConsideration" : Me.sprUnlisted_Sheet1.Cells(inode2, 11).Text = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                                Case "ClsngBalNumberOfShares" : Me.sprUnlisted_Sheet1.Cells(inode2, 12).Text = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                                Case "ClsngBalCostOfAcquisition" : Me.sprUnlisted_Sheet1.Cells(inode2, 13).Text = xFSNode.ChildNodes(i2).ChildNodes(j2).InnerText
                                                                            End Select
                                                                        Next
                                                                        ' The next record goes to the following row only
                                                                        ' when this one had child elements.
                                                                        inode2 += 1
                                                                    End If
                                                            End Select
                                                        Next
                                                    End If
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If
    End Sub

End Class
