' Reads the PartA_GEN1 section of an XML return that is already loaded in XmlDoc and copies its
' values into the form's text boxes, combo boxes, masked date boxes and the unlisted-shares sheet.
' Each element name is compared after removing the text in strVar, and nsmgr resolves the same
' prefix in the XPath lookup, so both must be set before the call. The walk has two branches:
' OrgFirmInfo fills identity, address, contact, date and status fields, and FilingStatus fills the
' return section, yes/no flags, representative details and the shareholding rows. Coded values are
' turned into display text, and dates are rewritten as dd/MM/yyyy. Because of On Error Resume
' Next, a value that fails to convert is passed over and the import goes on with the next
' statement.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Imports System.Data.OleDb
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop.Word
Imports DigitalIndiaUtility
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Walks the PartA_GEN1 element tree by hand instead of using one XPath per field. Each child
    ''' is dispatched on its unprefixed name, so the order of sibling elements in the file does not
    ''' matter, except where a later element reads a control that an earlier one set.
    ''' </summary>
    Private Sub ImportPartA_GEN1()

        ' With this in place, a runtime error in any statement below is skipped and does not end
        ' the import. An element whose text cannot be converted leaves its control as it was, and
        ' the remaining elements are still read.
        On Error Resume Next

        ' The leading "//" searches the whole document and takes the first matching element. The
        ' name is built from the prefix plus PartA_GEN1, and nsmgr maps that prefix to its
        ' namespace so the match works on a namespaced return.
        Dim xnodes As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "PartA_GEN1", nsmgr)

        ' If the section is absent, the method returns without touching any control, so values
        ' already on the form stay in place.
        If xnodes Is Nothing Then Exit Sub

        Dim n As XmlNode

        If xnodes.HasChildNodes Then
            ' Children are visited in document order. When two elements feed the same control, the
            ' one that appears later in the file wins.
            For k = 0 To xnodes.ChildNodes.Count - 1

                n = xnodes.ChildNodes(k)

                If Not n Is Nothing Then
                    ' Replace removes every occurrence of the prefix text in the name, not only a
                    ' leading one. The result is then compared with the plain element names in
                    ' each Case.
                    Select Case n.Name.Replace(strVar, "")

                        ' OrgFirmInfo carries the entity's identity, address and contact data and
                        ' its formation dates, together with its status codes.
                        Case "OrgFirmInfo"

                            If n.HasChildNodes Then
                                For i = 0 To n.ChildNodes.Count - 1
                                    Dim oNode As XmlNode
                                    oNode = n.ChildNodes(i)
                                    If Not oNode Is Nothing Then
                                        Select Case (oNode.Name.Replace(strVar, ""))
                                            ' The name is not held as text directly under
                                            ' AssesseeName. It is split into child elements, so
                                            ' each child is matched by its own name.
                                            Case "AssesseeName"

                                                If oNode.HasChildNodes Then
                                                    For j = 0 To oNode.ChildNodes.Count - 1
                                                        Select Case (oNode.ChildNodes(j).Name.Replace(strVar, ""))
                                                            Case "SurNameOrOrgName"
                                                                txtOrgName.Text = oNode.ChildNodes(j).InnerText

                                                            Case "OrgOldName"
                                                                txtOldName.Text = oNode.ChildNodes(j).InnerText

                                                        End Select
                                                    Next
                                                End If

                                            Case "PAN"
                                                txtPAN.Text = oNode.InnerText

                                            Case "LLPINissuedByMCA"
                                                txtLLPIN.Text = oNode.InnerText

                                            ' Phone numbers, mobile numbers and e-mail addresses
                                            ' all sit inside Address along with the postal lines.
                                            ' That is why the contact fields are filled from this
                                            ' inner loop.
                                            Case "Address"

                                                If oNode.HasChildNodes Then
                                                    For j = 0 To oNode.ChildNodes.Count - 1
                                                        ' A null child is skipped rather than dereferenced.
                                                        ' Its siblings are still read.
                                                        If oNode.ChildNodes(j) Is Nothing Then Continue For
                                                        Select Case (oNode.ChildNodes(j).Name.Replace(strVar, ""))
                                                            Case "ResidenceNo"
                                                                txtAddress1.Text = oNode.ChildNodes(j).InnerText

                                                            Case "ResidenceName"
                                                                txtAddress2.Text = oNode.ChildNodes(j).InnerText

                                                            Case "RoadOrStreet"
                                                                txtAddress3.Text = oNode.ChildNodes(j).InnerText

                                                            Case "LocalityOrArea"
                                                                txtAddress4.Text = oNode.ChildNodes(j).InnerText

                                                            Case "CityOrTownOrDistrict"
                                                                txtCity.Text = oNode.ChildNodes(j).InnerText

                                                            Case "StateCode"
                                                                ' The state code is passed through DecodeState, and
                                                                ' the returned text becomes the combo's Text. The
                                                                ' raw code is never shown.
                                                                cboState.Text = DecodeState(oNode.ChildNodes(j).InnerText)

                                                            Case "CountryCode"
                                                                ' The country code is likewise turned into display
                                                                ' text by GetCountryName before it is written to the
                                                                ' combo.
                                                                cboCountry.Text = GetCountryName(oNode.ChildNodes(j).InnerText)

                                                            Case "PinCode"
                                                                txtPIN.Text = oNode.ChildNodes(j).InnerText

                                                            Case "ZipCode"
                                                                txtZipCode.Text = oNode.ChildNodes(j).InnerText

                                                            ' Phone is a nested element with its own STD code
                                                            ' and number children. It needs a third loop level,
                                                            ' and k1 is used so the outer counters j and k are
                                                            ' left untouched.
                                                            Case "Phone"
                                                                If oNode.ChildNodes(j).HasChildNodes Then
                                                                    For k1 = 0 To oNode.ChildNodes(j).ChildNodes.Count - 1
                                                                        If oNode.ChildNodes(j).ChildNodes(k1) Is Nothing Then Continue For
                                                                        Select Case (oNode.ChildNodes(j).ChildNodes(k1).Name.Replace(strVar, ""))
                                                                            Case "STDcode"
                                                                                txtSTDCode.Text = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "PhoneNo"
                                                                                txtPhoneNo.Text = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                        End Select
                                                                    Next
                                                                End If


                                                            Case "CountryCodeMobile"
                                                                txtCountryCodeMobileNo1.Text = oNode.ChildNodes(j).InnerText

                                                            Case "MobileNo"
                                                                txtMobileNo1.Text = oNode.ChildNodes(j).InnerText

                                                            Case "CountryCodeMobileNoSec"
                                                                txtCountryCodeMobileNo2.Text = oNode.ChildNodes(j).InnerText

                                                            Case "MobileNoSec"
                                                                txtMobileNo2.Text = oNode.ChildNodes(j).InnerText
                                                            Case "EmailAddress"
                                                                txtEmail1.Text = oNode.ChildNodes(j).InnerText
                                                            Case "EmailAddressSecondary"
                                                                txtEmail2.Text = oNode.ChildNodes(j).InnerText

                                                        End Select

                                                    Next

                                                End If

                                            ' IsDate guards the conversion, so text that is not a
                                            ' date leaves mskDOB unchanged. A parsed value is
                                            ' reformatted day-first, so 2015-06-30 becomes
                                            ' 30/06/2015.
                                            Case "DateOFFormOrIncorp"
                                                If IsDate(oNode.InnerText) Then
                                                    mskDOB.Text = VB.Format(CDate(oNode.InnerText), "dd/MM/yyyy")
                                                End If


                                            ' This follows the same guard and the same day-first
                                            ' rewrite as the formation date above.
                                            Case "DateofBusCommencement"
                                                If IsDate(oNode.InnerText) Then
                                                    mskDateofBusCommencement.Text = VB.Format(CDate(oNode.InnerText), "dd/MM/yyyy")
                                                End If


                                            ' Only the four numeric codes 1, 2, 14 and 9 are
                                            ' mapped to status names. Any other code leaves
                                            ' cboStatus as it was.
                                            Case "StatusOrCompanyType"

                                                If oNode.InnerText = "1" Then
                                                    cboStatus.Text = "Firm"
                                                ElseIf oNode.InnerText = "2" Then
                                                    cboStatus.Text = "Local authority"
                                                ElseIf oNode.InnerText = "14" Then
                                                    cboStatus.Text = "AOP/BOI"
                                                ElseIf oNode.InnerText = "9" Then
                                                    cboStatus.Text = "Artificial juridical person"
                                                End If

                                            ' Sub-status codes map one-to-one to descriptive
                                            ' names. A code with no Case, for example 6 or 7,
                                            ' leaves cboSubStatus unchanged.
                                            Case "SubStatus"
                                                Select Case oNode.InnerText
                                                    Case "4"
                                                        cboSubStatus.Text = "Cooperative Society"
                                                    Case "5"
                                                        cboSubStatus.Text = "Limited Liability Partnership"
                                                    Case "8"
                                                        cboSubStatus.Text = "Any Other AOP/BOI"
                                                    Case "10"
                                                        cboSubStatus.Text = "Partnership Firm"
                                                    Case "11"
                                                        cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act"
                                                    Case "12"
                                                        cboSubStatus.Text = "Estate of the deseased"
                                                    Case "13"
                                                        cboSubStatus.Text = "Trust other than trust eligible to file return in ITR-7"
                                                    Case "15"
                                                        cboSubStatus.Text = "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank"
                                                    Case "16"
                                                        cboSubStatus.Text = "Rural Development Bank"
                                                    Case "17"
                                                        cboSubStatus.Text = "Other Cooperative Bank"
                                                    Case "18"
                                                        cboSubStatus.Text = "Estate of the insolvent"
                                                    Case "19"
                                                        cboSubStatus.Text = "Other AJP"
                                                    Case "20"
                                                        cboSubStatus.Text = "Business Trust"
                                                    Case "21"
                                                        cboSubStatus.Text = "Investment Fund"
                                                End Select


                                        End Select
                                    End If
                                Next
                            End If
                        ' FilingStatus holds the return section, the notice and original-filing
                        ' details, residency, the yes/no declarations, the representative block
                        ' and the unlisted shareholdings.
                        Case "FilingStatus"
                            If n.HasChildNodes Then
                                ' oNode is declared once outside the loop and reassigned on each
                                ' pass. The OrgFirmInfo branch instead declares it inside its
                                ' loop.
                                Dim oNode As XmlNode
                                For i = 0 To n.ChildNodes.Count - 1
                                    oNode = n.ChildNodes(i)
                                    If Not oNode Is Nothing Then
                                        Select Case (oNode.Name.Replace(strVar, ""))
                                            Case "ReturnFileSec"
                                                ' Each combo item is tested by its first two
                                                ' characters against the start of the element text.
                                                ' For example, text "11" selects an item that begins
                                                ' "11". The loop does not stop at a match, so if
                                                ' several items share a prefix, the last one is
                                                ' kept.
                                                For j = 0 To cboReturnCode.Items.Count - 1
                                                    If oNode.InnerText.StartsWith(cboReturnCode.Items(j).ToString.Substring(0, 2)) Then
                                                        cboReturnCode.Text = cboReturnCode.Items(j).ToString
                                                    End If
                                                Next

                                                ' ReturnFileSec can also carry child elements, and
                                                ' NoticeDate is read from them here. There is no
                                                ' IsDate check on this path, so a non-date value
                                                ' raises a conversion error that On Error Resume
                                                ' Next passes over.
                                                If oNode.HasChildNodes Then
                                                    For j = 0 To oNode.ChildNodes.Count - 1
                                                        If oNode.ChildNodes(j) Is Nothing Then Continue For
                                                        Select Case (oNode.ChildNodes(j).Name.Replace(strVar, ""))

                                                            Case "NoticeDate"
                                                                mskNoticeDate.Text = VB.Format(CDate(oNode.ChildNodes(j).InnerText), "dd/MM/yyyy")


                                                        End Select
                                                    Next
                                                End If

                                            Case "BusinessTrustFlag"
                                                ' IIf maps only "Y" to Yes. Every other value,
                                                ' including empty text, becomes No, so this field is
                                                ' always overwritten when the element is present.
                                                cboBusinessTrustFlag.Text = IIf(oNode.InnerText = "Y", "Yes", "No")

                                            Case "InvstmntFundRefrdSec115UB"
                                                cboSec115UB.Text = IIf(oNode.InnerText = "Y", "Yes", "No")

                                            Case "ReceiptNo"
                                                txtReceiptNo.Text = oNode.InnerText

                                            Case "OrigRetFiledDate"
                                                If IsDate(oNode.InnerText) Then
                                                    mskRetDate.Text = VB.Format(CDate(oNode.InnerText), "dd/MM/yyyy")
                                                End If

                                            ' This writes the same mskNoticeDate box as the
                                            ' NoticeDate child under ReturnFileSec. When both are
                                            ' present, whichever element the walk reaches later
                                            ' decides the shown date.
                                            Case "NoticeDateUnderSec"
                                                If IsDate(oNode.InnerText) Then
                                                    mskNoticeDate.Text = VB.Format(CDate(oNode.InnerText), "dd/MM/yyyy").ToString
                                                End If

                                            Case "ResidentialStatus"
                                                Dim ResiStat As String
                                                ' RES maps to Resident and NRI to Non-Resident. Any
                                                ' other code also falls back to Resident, so the
                                                ' combo is always set when this element exists.
                                                Select Case oNode.InnerText
                                                    Case "RES"
                                                        ResiStat = "Resident"
                                                    Case "NRI"
                                                        ResiStat = "Non-Resident"
                                                    Case Else
                                                        ResiStat = "Resident"

                                                End Select
                                                cboResStatus.Text = ResiStat

                                            Case "ForeignExchangeFlag"
                                                ' Like the other IIf flags, any value other than "Y"
                                                ' is shown as No.
                                                cboForeignExchangeFlag.Text = IIf(oNode.InnerText = "Y", "Yes", "No")

                                            Case "StartUpDPIITFlag"
                                                cboStartUpDPIITFlag.Text = IIf(oNode.InnerText = "Y", "Yes", "No")

                                            Case "RecgnNumAllottedByDPIIT"
                                                txtRecgnNumAllottedByDPIIT.Text = oNode.InnerText

                                            Case "InterMinisterialCertFlag"
                                                cboInterMinisterialCertFlag.Text = IIf(oNode.InnerText = "Y", "Yes", "No")

                                            Case "CertificationNumber"
                                                txtCertificationNumber.Text = oNode.InnerText

                                            ' This reads cboResStatus, which the ResidentialStatus
                                            ' element sets earlier in the same loop. If that
                                            ' element comes later in the file, or the status is
                                            ' Resident, NRI_PE is ignored. Values other than Y or
                                            ' N are also ignored.
                                            Case "NRI_PE"
                                                If cboResStatus.Text = "Non-Resident" Then
                                                    If oNode.InnerText = "Y" Then
                                                        cboNRIPE.Text = "Yes"
                                                    ElseIf oNode.InnerText = "N" Then
                                                        cboNRIPE.Text = "NO"
                                                    End If

                                                End If

                                            Case "FiiFpiFlag"
                                                ' Unlike the IIf flags, only an explicit Y or N
                                                ' changes cboFPI. Other text leaves it as it was.
                                                If oNode.InnerText = "Y" Then
                                                    cboFPI.Text = "Yes"
                                                ElseIf oNode.InnerText = "N" Then
                                                    cboFPI.Text = "No"
                                                End If

                                            Case "SebiRegnNo"
                                                txtSEBIRegNo.Text = oNode.InnerText

                                            Case "AsseseeRepFlg"
                                                ' Any value other than "Y" sets No, so a missing or
                                                ' unexpected value still clears the flag.
                                                If oNode.InnerText = "Y" Then
                                                    cboAsseseeRepFlg.Text = "Yes"
                                                Else
                                                    cboAsseseeRepFlg.Text = "No"
                                                End If

                                            Case "AssesseeRep"
                                                If oNode.HasChildNodes Then
                                                    For j = 0 To oNode.ChildNodes.Count - 1
                                                        If oNode.ChildNodes(j) Is Nothing Then Continue For
                                                        Select Case (oNode.ChildNodes(j).Name.Replace(strVar, ""))

                                                            Case "RepName"
                                                                txtReprName.Text = oNode.ChildNodes(j).InnerText
                                                            Case "RepCapacity"

                                                                ' Each capacity letter selects a fixed list
                                                                ' position: A 0, C 1, G 2, T 3, M 4, R 5 and "0" 6.
                                                                ' The result therefore depends on the combo holding
                                                                ' its items in that order. Any other letter leaves
                                                                ' the selection unchanged.
                                                                If oNode.ChildNodes(j).InnerText = "A" Then
                                                                    cboRepCapacity.SelectedIndex = 0
                                                                ElseIf oNode.ChildNodes(j).InnerText = "C" Then
                                                                    cboRepCapacity.SelectedIndex = 1
                                                                ElseIf oNode.ChildNodes(j).InnerText = "G" Then
                                                                    cboRepCapacity.SelectedIndex = 2
                                                                ElseIf oNode.ChildNodes(j).InnerText = "T" Then
                                                                    cboRepCapacity.SelectedIndex = 3
                                                                ElseIf oNode.ChildNodes(j).InnerText = "M" Then
                                                                    cboRepCapacity.SelectedIndex = 4
                                                                ElseIf oNode.ChildNodes(j).InnerText = "R" Then
                                                                    cboRepCapacity.SelectedIndex = 5
                                                                ElseIf oNode.ChildNodes(j).InnerText = "0" Then
                                                                    cboRepCapacity.SelectedIndex = 6
                                                                End If

                                                            Case "RepAddress"
                                                                txtReprAddress.Text = oNode.ChildNodes(j).InnerText

                                                            Case "RepPAN"
                                                                mskReprPAN.Text = oNode.ChildNodes(j).InnerText

                                                        End Select
                                                    Next
                                                End If

                                            ' Each HeldUnlistedEqShrPrYrDtls child becomes one row
                                            ' of sprUnlisted_Sheet1, starting at row 0. Existing
                                            ' rows are overwritten, not cleared first, and p
                                            ' counts the rows written so far.
                                            Case "HeldUnlistedEqShrPrYr"
                                                If oNode.HasChildNodes Then
                                                    ' p is an Int16 counter, which limits the number of
                                                    ' rows it can address to the Int16 range.
                                                    Dim p As Int16 = 0
                                                    For j As Int16 = 0 To oNode.ChildNodes.Count - 1

                                                        ' Before each child is handled, the sheet is grown
                                                        ' by one row whenever p has reached the last row.
                                                        ' With RowCount 1 and p 0, the sheet grows to 2 rows
                                                        ' before row 0 is written. This keeps one empty row
                                                        ' below the last filled one while the sheet is being
                                                        ' grown.
                                                        If p >= sprUnlisted_Sheet1.RowCount - 1 Then sprUnlisted_Sheet1.RowCount += 1

                                                        Select Case (oNode.ChildNodes(j).Name.Replace(strVar, ""))

                                                            Case "HeldUnlistedEqShrPrYrDtls"
                                                                If oNode.ChildNodes(j).HasChildNodes Then
                                                                    ' Each detail field goes to a fixed column from 0 to
                                                                    ' 13, in the order company name, type, PAN, opening
                                                                    ' shares and cost, shares acquired, purchase date,
                                                                    ' face, issue and purchase price, shares
                                                                    ' transferred, sale consideration, and closing
                                                                    ' shares and cost.
                                                                    For k1 As Int16 = 0 To oNode.ChildNodes(j).ChildNodes.Count - 1
                                                                        Select Case (oNode.ChildNodes(j).ChildNodes(k1).Name.Replace(strVar, ""))
                                                                            Case "NameOfCompany"
                                                                                ' Columns 0, 1 and 3 are set through Value, and the
                                                                                ' other columns through Text. The sheet's cell types
                                                                                ' decide how each is shown.
                                                                                sprUnlisted_Sheet1.Cells(p, 0).Value = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "CompanyType"
                                                                                sprUnlisted_Sheet1.Cells(p, 1).Value = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "PAN"
                                                                                sprUnlisted_Sheet1.Cells(p, 2).Text = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "OpngBalNumberOfShares"
                                                                                sprUnlisted_Sheet1.Cells(p, 3).Value = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "OpngBalCostOfAcquisition"
                                                                                sprUnlisted_Sheet1.Cells(p, 4).Text = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "ShrAcqDurYrNumberOfShares"
                                                                                sprUnlisted_Sheet1.Cells(p, 5).Text = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "DateOfSubscrPurchase"

                                                                                ' An empty purchase date is skipped and the cell is
                                                                                ' left as it was. Non-empty text is parsed and
                                                                                ' rewritten day-first, so 2018-03-15 becomes
                                                                                ' 15/03/2018.
                                                                                If oNode.ChildNodes(j).ChildNodes(k1).InnerText <> "" Then
                                                                                    sprUnlisted_Sheet1.Cells(p, 6).Text = VB.Format(CDate(oNode.ChildNodes(j).ChildNodes(k1).InnerText), "dd/MM/yyyy")
                                                                                End If

                                                                            Case "FaceValuePerShare"
                                                                                sprUnlisted_Sheet1.Cells(p, 7).Text = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "IssuePricePerShare"
                                                                                sprUnlisted_Sheet1.Cells(p, 8).Text = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "PurchasePricePerShare"
                                                                                sprUnlisted_Sheet1.Cells(p, 9).Text = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "ShrTrnfNumberOfShares"
                                                                                sprUnlisted_Sheet1.Cells(p, 10).Text = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "ShrTrnfSaleConsideration"
                                                                                sprUnlisted_Sheet1.Cells(p, 11).Text = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "ClsngBalNumberOfShares"
                                                                                sprUnlisted_Sheet1.Cells(p, 12).Text = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                            Case "ClsngBalCostOfAcquisition"
                                                                                sprUnlisted_Sheet1.Cells(p, 13).Text = oNode.ChildNodes(j).ChildNodes(k1).InnerText

                                                                        End Select
                                                                    Next
                                                                    ' p advances only after a detail element that had
                                                                    ' children. Other child names, or a detail with no
                                                                    ' fields, do not use up a row, so the written rows
                                                                    ' stay contiguous.
                                                                    p += 1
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
    End Sub
End Class
