' Reads an income tax return XML file and copies its values into this form's text boxes, combo
' boxes and FarPoint Spread sheets, one return section at a time. ImportITRReturn is the single
' entry point. It loads the document, finds each section through an XPath query resolved by a
' namespace manager, and walks that section's child elements in document order, mapping each
' element name to a control. Repeating groups go into sheets whose row counts grow as rows are
' written, and after several groups the matching sheet Change handler is called directly once the
' rows are in place. The SelectedIndexChanged handler of cboReturnType is detached for the whole
' import and reattached at the end.
Imports System.Xml
Imports FarPoint.Win.Spread

Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the return XML at FileName. Nothing is cleared first, so any control
    ''' whose element is absent from the file keeps whatever it held before the call. Each section
    ''' block below is independent of the others. The exception is the two deduction lists inside
    ''' ITR1_IncomeDeductions, where the second list writes into rows the first list created.
    ''' </summary>
    Private Sub ImportITRReturn(ByVal FileName As String)
        ' With On Error Resume Next, any runtime error makes execution continue at the next
        ' statement instead of leaving the method. Such errors include reading a section node the
        ' file lacks, a child missing at a fixed position, or a date CDate cannot parse. A bad
        ' element therefore leaves its control unchanged while the rest of the import goes on.
        On Error Resume Next
        ' In VB.NET both names in this declaration are Integer. strQry is the child index in every
        ' section loop, and for the TDS, TCS and tax payment sheets it is also the sheet row.
        Dim strQry, i As Integer
        Dim RootName As String
        Dim xmlDoc As XmlDocument
        Dim xmlNode As XmlNode
        xmlDoc = New XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities that the file refers to;
        ' only the file's own content is parsed.
        xmlDoc.XmlResolver = Nothing
        ' Load throws on a missing, empty or malformed file. Under Resume Next the document is
        ' then left with no root element, which the check below detects.
        xmlDoc.Load(FileName)
        ' RootName serves twice: it is the prefix in every XPath query, and it is the text
        ' stripped from element names before each Select Case. The stripping works on the prefix
        ' as written in the file. Names written with a different prefix keep it and match no Case,
        ' while unprefixed names compare directly.
        RootName = "ITRForm:"
        Dim elem As XmlElement
        Dim j As Integer
        ' The manager shares the document's name table. The XPath queries resolve the prefixes
        ' registered on it, independent of the prefixes declared inside the file.
        Dim nsmgr As New XmlNamespaceManager(xmlDoc.NameTable)
        ' XPath matches elements by namespace URI, not by prefix text. The ITRForm prefix bound
        ' here therefore finds elements of this namespace whatever prefix, or default namespace
        ' declaration, the file itself uses.
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")
        nsmgr.AddNamespace("ITR1FORM", "http://incometaxindiaefiling.gov.in/ITR1")
        ' A document without a root element means the load failed or the file was blank. The
        ' method reports this and leaves before any control is written or any handler is detached.
        If xmlDoc.DocumentElement Is Nothing Then
            MsgBox("Blank or Invalid XML file, could not load the file", vbInformation)
            Exit Sub
        End If
        ' The handler is detached only after the root check, so the early exit above never leaves
        ' it removed. From here until the AddHandler at the end, changes to cboReturnType do not
        ' run its SelectedIndexChanged handler.
        RemoveHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        ' "//" searches the whole document and SelectSingleNode returns the first match, so only
        ' the first PersonalInfo element is read. The same query is repeated for the loop bound
        ' and again for each child.
        If xmlDoc.SelectSingleNode("//" & RootName & "PersonalInfo", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "PersonalInfo", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "PersonalInfo", nsmgr).ChildNodes.Item(strQry)
                If Not elem Is Nothing Then
                    ' Each child is dispatched on its name with the ITRForm: prefix removed, so
                    ' "ITRForm:PAN" compares as "PAN". Names with no matching Case are ignored.
                    Select Case elem.Name.Replace(RootName, "")
                        Case "AssesseeName"
                            ' The name parts are nested elements matched by name, so their order
                            ' inside AssesseeName does not matter. A part that is absent leaves
                            ' its text box as it was.
                            If elem.HasChildNodes Then
                                For i = 0 To elem.ChildNodes.Count - 1
                                    Select Case elem.ChildNodes(i).Name.Replace(RootName, "")
                                        Case "FirstName"
                                            txtFirstName.Text = elem.ChildNodes(i).InnerText
                                        Case "MiddleName"
                                            txtMiddleName.Text = elem.ChildNodes(i).InnerText
                                        Case "SurNameOrOrgName"
                                            txtLastName.Text = elem.ChildNodes(i).InnerText
                                    End Select
                                Next
                            End If
                        Case "PAN"
                            txtPAN.Text = elem.InnerText
                        Case "Address"
                            If elem.HasChildNodes Then
                                For i = 0 To elem.ChildNodes.Count - 1
                                    ' A Nothing child is passed over; only existing nodes are
                                    ' matched by name below.
                                    If elem.ChildNodes(i) Is Nothing Then

                                    Else
                                        Select Case elem.ChildNodes(i).Name.Replace(RootName, "")
                                            Case "ResidenceNo"
                                                txtAddress1.Text = elem.ChildNodes(i).InnerText
                                            Case "ResidenceName"
                                                txtAddress2.Text = elem.ChildNodes(i).InnerText
                                            Case "RoadOrStreet"
                                                txtAddress3.Text = elem.ChildNodes(i).InnerText
                                            Case "LocalityOrArea"
                                                txtAddress4.Text = elem.ChildNodes(i).InnerText
                                            Case "CityOrTownOrDistrict"
                                                txtCity.Text = elem.ChildNodes(i).InnerText
                                            Case "StateCode"
                                                ' The state code is passed through DecodeState, and
                                                ' the combo receives the text that DecodeState
                                                ' returns, not the raw code.
                                                cboState.Text = DecodeState(elem.ChildNodes(i).InnerText)
                                            Case "PinCode"
                                                txtPIN.Text = elem.ChildNodes(i).InnerText
                                            Case "MobileNo"
                                                txtMobileNo1.Text = elem.ChildNodes(i).InnerText
                                            Case "EmailAddress"
                                                txtEmail.Text = elem.ChildNodes(i).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "DOB"
                            ' CDate parses the XML date text, and Format rewrites it as a
                            ' two-digit day, two-digit month and four-digit year separated by
                            ' slashes. Year-month-day text is therefore reordered to day, month,
                            ' year. Text CDate cannot parse raises an error that Resume Next
                            ' passes over, leaving mskDOB unchanged.
                            mskDOB.Text = Format(CDate(elem.InnerText), "dd/MM/yyyy")
                        Case "EmployerCategory"
                            ' Employer category codes are turned into the display texts of the
                            ' combo. The comparison is exact and case-sensitive, and a code not
                            ' listed leaves the combo as it was.
                            Select Case elem.InnerText
                                Case "CGOV"
                                    cboEmployerCategory.Text = "Central Government"
                                Case "SGOV"
                                    cboEmployerCategory.Text = "State Government"
                                Case "PSU"
                                    cboEmployerCategory.Text = "Public Sector Unit"
                                Case "PE"
                                    cboEmployerCategory.Text = "Pensioners"
                                Case "OTH"
                                    cboEmployerCategory.Text = "Others"
                                Case "NA"
                                    cboEmployerCategory.Text = "Not Applicable"
                            End Select
                        ' The Aadhaar number and the enrolment id go to separate boxes. A file may
                        ' carry either one, and only the element present is written.
                        Case "AadhaarCardNo"
                            txtAadharNo.Text = elem.InnerText
                        Case "AadhaarEnrolmentId"
                            txtAadharId.Text = elem.InnerText
                    End Select
                End If
            Next
        End If
        ' FilingStatus holds the return section code, the yes/no flags each paired with an amount,
        ' and the reference number and date of an original return or notice.
        If xmlDoc.SelectSingleNode("//" & RootName & "FilingStatus", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "FilingStatus", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "FilingStatus", nsmgr).ChildNodes(strQry)
                If Not elem Is Nothing Then
                    Select Case elem.Name.Replace(RootName, "")
                        Case "ReturnFileSec"
                            ' The section code is found by comparing it with the first two
                            ' characters of each combo item; for example, code "11" selects the
                            ' first item whose text starts with "11". Exit For keeps the first
                            ' match. A code matching no item leaves the selection unchanged.
                            For i = 0 To cboReturnCode.Items.Count - 1
                                If elem.InnerText = cboReturnCode.Items(i).ToString.Substring(0, 2) Then
                                    cboReturnCode.SelectedIndex = i
                                    Exit For
                                End If
                            Next
                        Case "SeventhProvisio139"
                            ' IIf gives "Yes" only for the exact text "Y". Anything else,
                            ' including "N" or an empty element, shows "No". The other flag
                            ' elements of this section follow the same rule.
                            cboSevenProvo.Text = IIf(elem.InnerText = "Y", "Yes", "No")
                        Case "DepAmtAggAmtExcd1CrPrYrFlg"
                            cboDiposited1Crore.Text = IIf(elem.InnerText = "Y", "Yes", "No")
                        ' Each flag is followed by its own amount element. The amount is copied as
                        ' text whatever the flag says, so a "No" flag can still have an amount
                        ' shown beside it.
                        Case "AmtSeventhProvisio139i"
                            txtDiposited1Crore.Text = elem.InnerText
                        Case "IncrExpAggAmt2LkTrvFrgnCntryFlg"
                            cboTravelExpenses.Text = IIf(elem.InnerText = "Y", "Yes", "No")
                        Case "AmtSeventhProvisio139ii"
                            txtTravelExpenses.Text = elem.InnerText
                        Case "IncrExpAggAmt1LkElctrctyPrYrFlg"
                            cboElectric.Text = IIf(elem.InnerText = "Y", "Yes", "No")
                        Case "AmtSeventhProvisio139iii"
                            txtElectric.Text = elem.InnerText
                        ' AckNoOriginalReturn and ReceiptNo both write txtAcknowNo, so when a file
                        ' carries both, the one later in document order stays.
                        Case "AckNoOriginalReturn"
                            txtAcknowNo.Text = elem.InnerText
                        Case "NoticeNo"
                            txtNoticeNumber.Text = elem.InnerText
                        ' DefRetOrigRetFiledDate and OrigRetFiledDate both write txtRetDate, so
                        ' the later element in the file decides the shown date. Both are
                        ' reformatted to day/month/year like the date of birth.
                        Case "DefRetOrigRetFiledDate"
                            txtRetDate.Text = Format(CDate(elem.InnerText), "dd/MM/yyyy")
                        Case "ReceiptNo"
                            txtAcknowNo.Text = elem.InnerText
                        Case "OrigRetFiledDate"
                            txtRetDate.Text = Format(CDate(elem.InnerText), "dd/MM/yyyy")
                        Case "NoticeDateUnderSec"
                            ' The notice date goes to a masked box in the same day/month/year
                            ' form. Unparseable text leaves the mask as it was.
                            mskNoticeDate.Text = Format(CDate(elem.InnerText), "dd/MM/yyyy")
                    End Select
                End If
            Next
        End If
        ' The income and deductions section holds plain amounts and three repeating groups: salary
        ' allowances, other-source income and exempt income. It also holds two deduction lists
        ' that share one sheet. Children are handled in document order, which matters for the two
        ' deduction lists.
        If xmlDoc.SelectSingleNode("//" & RootName & "ITR1_IncomeDeductions", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "ITR1_IncomeDeductions", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "ITR1_IncomeDeductions", nsmgr).ChildNodes(strQry)
                If Not elem Is Nothing Then
                    Select Case elem.Name.Replace(RootName, "")
                        ' An empty Case matches the element and copies nothing, so the gross
                        ' salary figure is not loaded into any control here.
                        Case "GrossSalary"

                        Case "Salary"
                            ' Salary components are copied as text without numeric checks;
                            ' whatever the element holds appears in the box.
                            txtSal.Text = elem.InnerText
                        Case "PerquisitesValue"
                            txtSalPer.Text = elem.InnerText
                        Case "ProfitsInSalary"
                            txtSalLieu.Text = elem.InnerText
                        Case "AllwncExemptUs10"
                            ' k is the sheet row for the next allowance detail. It starts at 0
                            ' each time this element is met, so rows are written from the top of
                            ' the sheet over whatever was there.
                            Dim k As Short
                            If elem.HasChildNodes Then
                                k = 0
                                For j = 0 To elem.ChildNodes.Count - 1
                                    ' Before each child the sheet is grown so at least one empty
                                    ' row stays below row k. For example, with RowCount 3 and k 2,
                                    ' the test 2 >= 2 adds a row, making 4. The test runs for
                                    ' every child, whether or not it is a detail element.
                                    If k >= sprSalAllowance_Sheet1.RowCount - 1 Then
                                        sprSalAllowance_Sheet1.RowCount += 1
                                    End If
                                    ' Only children named AllwncExemptUs10Dtls become rows; other
                                    ' children only trigger the spare-row test above.
                                    Select Case elem.ChildNodes(j).Name.Replace(RootName, "")
                                        Case "AllwncExemptUs10Dtls"
                                            If elem.ChildNodes(j).HasChildNodes Then
                                                For i = 0 To elem.ChildNodes(j).ChildNodes.Count - 1
                                                    ' Fields inside a detail are matched by name.
                                                    ' Columns 0, 1 and 2 receive the nature description,
                                                    ' the other-nature text and the amount of that
                                                    ' detail, in any order in the file.
                                                    Select Case elem.ChildNodes(j).ChildNodes(i).Name.Replace(RootName, "")
                                                        Case "SalNatureDesc"
                                                            sprSalAllowance_Sheet1.Cells(k, 0).Value = elem.ChildNodes(j).ChildNodes(i).InnerText
                                                        Case "SalOthNatOfInc"
                                                            sprSalAllowance_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).ChildNodes(i).InnerText
                                                        Case "SalOthAmount"
                                                            sprSalAllowance_Sheet1.Cells(k, 2).Text = elem.ChildNodes(j).ChildNodes(i).InnerText
                                                    End Select
                                                Next
                                                ' k advances only after a detail element that has
                                                ' children, so each such detail fills exactly one
                                                ' row. An empty detail consumes no row.
                                                k += 1
                                            End If
                                    End Select
                                Next
                            End If
                            ' The sheet's Change handler is called directly, with Nothing for both
                            ' sender and event arguments, once all allowance rows are written
                            ' rather than once per cell.
                            sprSalAllowance_Change(Nothing, Nothing)
                        Case "NetSalary"
                            txtSalNet.Text = elem.InnerText
                        ' VB Select Case has no fall-through, so this empty Case matches
                        ' DeductionUs16 and does nothing. It does not run the statements of the
                        ' next Case.
                        Case "DeductionUs16"
                        Case "DeductionUs16ia"
                            txtSal16iaDed.Text = elem.InnerText
                        Case "EntertainmentAlw16ii"
                            txtSal16iiDed.Text = elem.InnerText
                        Case "ProfessionalTaxUs16iii"
                            txtSal16iiiDed.Text = elem.InnerText
                        Case "IncomeFromSal"
                            txtSalIncome.Text = elem.InnerText
                        Case "TypeOfHP"
                            ' Property type codes map to fixed combo positions: "S" selects index
                            ' 1, "L" index 0 and "D" index 2. Any other code leaves the selection
                            ' unchanged, so these indexes must follow the order of the combo's
                            ' items.
                            If elem.InnerText = "S" Then
                                cboHPType.SelectedIndex = 1
                            ElseIf elem.InnerText = "L" Then
                                cboHPType.SelectedIndex = 0
                            ElseIf elem.InnerText = "D" Then
                                cboHPType.SelectedIndex = 2
                            End If
                        Case "GrossRentReceived"
                            ' House property amounts are copied as they appear in the file; none
                            ' of them is recomputed here from the others.
                            txtHPRent.Text = elem.InnerText
                        Case "TaxPaidlocalAuth"
                            txtHPMuncipal.Text = elem.InnerText
                        Case "AnnualValue"
                            txtHPAnnu.Text = elem.InnerText
                        Case "StandardDeduction"
                            txtHP30.Text = elem.InnerText
                        Case "InterestPayable"
                            txtHpInterest.Text = elem.InnerText
                        Case "ArrearsUnrealizedRentRcvd"
                            txtHPUnrealiseRent.Text = elem.InnerText
                        Case "TotalIncomeOfHP"
                            txtHouseIncome.Text = elem.InnerText
                        Case "IncomeOthSrc"
                            txtOtherIncome.Text = elem.InnerText
                        Case "OthersInc"
                            ' Other-source income uses the same row scheme as the allowance sheet.
                            ' k restarts at 0, a spare row is kept below k, and k advances after
                            ' each OthersIncDtlsOthSrc element that has children.
                            Dim k As Short
                            If elem.HasChildNodes Then
                                k = 0
                                For j = 0 To elem.ChildNodes.Count - 1
                                    If k >= sprOS_Sheet1.RowCount - 1 Then
                                        sprOS_Sheet1.RowCount += 1
                                    End If
                                    Select Case elem.ChildNodes(j).Name.Replace(RootName, "")
                                        Case "OthersIncDtlsOthSrc"
                                            If elem.ChildNodes(j).HasChildNodes Then
                                                For i = 0 To elem.ChildNodes(j).ChildNodes.Count - 1
                                                    Select Case elem.ChildNodes(j).ChildNodes(i).Name.Replace(RootName, "")
                                                        Case "OthSrcNatureDesc"
                                                            ' Column 0 takes the nature description through
                                                            ' Value, and columns 1 and 2 take the other-nature
                                                            ' text and the amount through Text.
                                                            sprOS_Sheet1.Cells(k, 0).Value = elem.ChildNodes(j).ChildNodes(i).InnerText
                                                        Case "OthSrcOthNatOfInc"
                                                            sprOS_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).ChildNodes(i).InnerText
                                                        Case "OthSrcOthAmount"
                                                            sprOS_Sheet1.Cells(k, 2).Text = elem.ChildNodes(j).ChildNodes(i).InnerText
                                                    End Select
                                                Next
                                                k += 1
                                            End If
                                    End Select
                                Next
                            End If
                            ' As with the allowance sheet, the Change handler is called once with
                            ' Nothing arguments after the loop.
                            sprOS_Change(Nothing, Nothing)
                        Case "DeductionUs57iia"
                            txtDed57iia.Text = elem.InnerText
                        Case "GrossTotIncome"
                            txtGrossTotalIncome.Text = elem.InnerText
                        Case "DepPayInvClmUndDednVIA"
                            ' This flag follows the same exact "Y" rule as the filing status
                            ' flags.
                            cboDepPayInvClmUndDednVIA.Text = IIf(elem.InnerText = "Y", "Yes", "No")
                        Case "TotalIncome"
                            txtTotalIncome.Text = elem.InnerText
                        ' This is the user-claimed deduction list. Each Section element with a
                        ' positive amount takes the next row, with its label in column 0 and its
                        ' amount in column 1. For example, Section80C "150000", Section80D "0" and
                        ' Section80TTA "10000" fill rows 0 and 1 with 80C and 80TTA.
                        Case "UsrDeductUndChapVIA"
                            Dim k As Short
                            ' k is set before the children check and counts only rows actually
                            ' written, unlike the detail loops above, which advance per detail
                            ' element.
                            k = 0
                            If elem.HasChildNodes Then
                                For j = 0 To elem.ChildNodes.Count - 1
                                    ' The spare-row test runs once per child, before its name is
                                    ' checked, so a row is added whenever k has reached RowCount -
                                    ' 1.
                                    If k >= sprDeduction_Sheet1.RowCount - 1 Then
                                        sprDeduction_Sheet1.RowCount += 1
                                    End If
                                    ' Names here are compared as written, with no prefix removed.
                                    ' These children therefore match only when the file writes
                                    ' them without a prefix.
                                    Select Case elem.ChildNodes(j).Name
                                        Case "Section80C"
                                            ' Val reads the leading number of the text, so "25000"
                                            ' gives 25000 and empty or non-numeric text gives 0.
                                            ' Only a value above 0 creates a row.
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80C"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80CCC"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80CCC"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80CCDEmployeeOrSE"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80CCDEmployeeOrSE"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80CCDEmployer"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80CCDEmployer"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80CCD1B"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80CCD1B"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80D"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80D"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        ' The user type element writes the 80DD label into row k,
                                        ' sets that row's combo cell through
                                        ' Set80ComboCellTypeText, and puts the text from
                                        ' get80DDUserTypeText in column 3, all without advancing
                                        ' k. The Section80DD amount then fills columns 0 and 1 of
                                        ' the same row and advances k. Type and amount share a row
                                        ' only when the type element comes first.
                                        Case "Section80DDUsrType"
                                            sprDeduction_Sheet1.Cells(k, 0).Text = "80DD"
                                            Call Set80ComboCellTypeText("80DD", k, sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(k, 3).Text = get80DDUserTypeText(elem.ChildNodes(j).InnerText)
                                        Case "Section80DD"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80DD"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        ' The 80DDB type follows the 80DD pattern: label, combo
                                        ' cell type and column 3 text go on row k, and k waits for
                                        ' the amount element.
                                        Case "Section80DDBUsrType"
                                            sprDeduction_Sheet1.Cells(k, 0).Text = "80DDB"
                                            Call Set80ComboCellTypeText("80DDB", k, sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(k, 3).Text = get80DDBUserTypeText(elem.ChildNodes(j).InnerText)
                                        Case "Section80DDB"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80DDB"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80E"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80E"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80EE"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80EE"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80EEA"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80EEA"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80EEB"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80EEB"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80G"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80G"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80GG"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80GG"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80GGA"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80GGA"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80GGC"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80GGC"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        ' The 80U type works like the two types above, with
                                        ' get80UUserTypeText producing the column 3 text.
                                        Case "Section80UUsrType"
                                            sprDeduction_Sheet1.Cells(k, 0).Text = "80U"
                                            Call Set80ComboCellTypeText("80U", k, sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(k, 3).Text = get80UUserTypeText(elem.ChildNodes(j).InnerText)
                                        Case "Section80U"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80U"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80TTA"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80TTA"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        Case "Section80TTB"
                                            If Val(elem.ChildNodes(j).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(k, 0).Text = "80TTB"
                                                sprDeduction_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).InnerText
                                                k += 1
                                            End If
                                        ' This list's total goes to txtDeduction. The total from
                                        ' the DeductUndChapVIA list below goes to a different box,
                                        ' txtTotalDeduction.
                                        Case "TotalChapVIADeductions"
                                            txtDeduction.Text = elem.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' The second deduction list adds no rows. Each section amount goes into
                        ' column 2 of the first row whose column 0 label matches, so it depends on
                        ' UsrDeductUndChapVIA having been handled earlier in this loop. A section
                        ' without a labelled row, such as one whose user amount was zero, is not
                        ' shown.
                        Case "DeductUndChapVIA"
                            If elem.HasChildNodes Then
                                For j = 0 To elem.ChildNodes.Count - 1
                                    Select Case elem.ChildNodes(j).Name
                                        Case "Section80C"
                                            ' m is declared anew in each Case, which VB allows
                                            ' because every Case block has its own scope.
                                            Dim m As Short
                                            ' The search covers rows 0 to NonEmptyRowCount - 1 and
                                            ' stops at the first label match. With
                                            ' NonEmptyRowCount 0 the range is 0 To -1 and the loop
                                            ' body never runs.
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80C" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80CCC"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80CCC" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80CCDEmployeeOrSE"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80CCDEmployeeOrSE" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80CCDEmployer"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80CCDEmployer" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80CCD1B"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80CCD1B" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80D"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80D" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        ' An 80DD row may have been started by the user type
                                        ' element without an amount. Its label still matches here,
                                        ' so the allowed amount lands in that row.
                                        Case "Section80DD"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80DD" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80DDB"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80DDB" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80E"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80E" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80EE"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80EE" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80EEA"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80EEA" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80EEB"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80EEB" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80G"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80G" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80GG"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80GG" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80GGA"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80GGA" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80GGC"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80GGC" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80U"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80U" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80TTA"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80TTA" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80TTB"
                                            Dim m As Short
                                            For m = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(m, 0).Text = "80TTB" Then
                                                    sprDeduction_Sheet1.Cells(m, 2).Text = elem.ChildNodes(j).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        ' The total of the allowed deductions goes to
                                        ' txtTotalDeduction. Unlike the section cases, it needs no
                                        ' sheet row.
                                        Case "TotalChapVIADeductions"
                                            txtTotalDeduction.Text = elem.ChildNodes(j).InnerText

                                    End Select
                                Next
                            End If
                        ' Exempt income uses the same row scheme as the other detail groups, with
                        ' k set to 0 in its declaration each time this element is met.
                        Case "ExemptIncAgriOthUs10"
                            Dim k As Short = 0
                            If elem.HasChildNodes Then
                                For j = 0 To elem.ChildNodes.Count - 1
                                    If k >= sprExemptIncome_Sheet1.RowCount - 1 Then
                                        sprExemptIncome_Sheet1.RowCount += 1
                                    End If
                                    ' Only ExemptIncAgriOthUs10Dtls children become rows; the
                                    ' spare-row test above has already run for every child.
                                    Select Case elem.ChildNodes(j).Name.Replace(RootName, "")
                                        Case "ExemptIncAgriOthUs10Dtls"
                                            If elem.ChildNodes(j).HasChildNodes Then
                                                For i = 0 To elem.ChildNodes(j).ChildNodes.Count - 1
                                                    Select Case elem.ChildNodes(j).ChildNodes(i).Name.Replace(RootName, "")
                                                        Case "NatureDesc"
                                                            sprExemptIncome_Sheet1.Cells(k, 0).Value = elem.ChildNodes(j).ChildNodes(i).InnerText
                                                        Case "OthNatOfInc"
                                                            sprExemptIncome_Sheet1.Cells(k, 1).Text = elem.ChildNodes(j).ChildNodes(i).InnerText
                                                        Case "OthAmount"
                                                            sprExemptIncome_Sheet1.Cells(k, 2).Text = elem.ChildNodes(j).ChildNodes(i).InnerText
                                                    End Select
                                                Next
                                                k += 1
                                            End If
                                    End Select
                                Next
                            End If
                            ' The exempt income sheet's Change handler runs once, with Nothing
                            ' arguments, after its rows are written.
                            sprExemptIncome_Change(Nothing, Nothing)
                    End Select
                End If
            Next
        End If
        ' The tax computation amounts are copied directly to text boxes. The nested IntrstPay
        ' element fills four more boxes. elem is read here without the Nothing check used in the
        ' sections above.
        If xmlDoc.SelectSingleNode("//" & RootName & "ITR1_TaxComputation", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "ITR1_TaxComputation", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "ITR1_TaxComputation", nsmgr).ChildNodes(strQry)
                Select Case elem.Name.Replace(RootName, "")
                    Case "TotalTaxPayable"
                        txtTaxPayableIncome.Text = elem.InnerText
                    Case "Rebate87A"
                        txt87A.Text = elem.InnerText
                    Case "TaxPayableOnRebate"
                        txtTaxPayableAfterRebate.Text = elem.InnerText
                    Case "EducationCess"
                        txtEducationCess.Text = elem.InnerText
                    ' The gross liability, relief and net liability arrive as computed in the file
                    ' and are copied without being checked against the amounts above them.
                    Case "GrossTaxLiability"
                        txtTaxPlusSCEduCess.Text = elem.InnerText
                    Case "Section89"
                        txtRelief89.Text = elem.InnerText
                    Case "NetTaxLiability"
                        txtBalanceTaxPayable.Text = elem.InnerText
                    Case "TotalIntrstPay"
                        txtTotIntrstPayable.Text = elem.InnerText
                    Case "TotTaxPlusIntrstPay"
                        txtTotTxplsIntrst.Text = elem.InnerText
                    ' The interest and late fee elements are nested and matched by name, so their
                    ' order inside IntrstPay does not matter.
                    Case "IntrstPay"
                        If elem.HasChildNodes Then
                            For j = 0 To elem.ChildNodes.Count - 1
                                Select Case elem.ChildNodes(j).Name.Replace(RootName, "")
                                    Case "IntrstPayUs234A"
                                        txtInterest234A.Text = elem.ChildNodes(j).InnerText
                                    Case "IntrstPayUs234B"
                                        txtInterest234B.Text = elem.ChildNodes(j).InnerText
                                    Case "IntrstPayUs234C"
                                        txtInterest234C.Text = elem.ChildNodes(j).InnerText
                                    Case "LateFilingFee234F"
                                        txtInterest234F.Text = elem.ChildNodes(j).InnerText
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
        ' TaxesPaid carries each paid component and their total as nested elements. BalTaxPayable
        ' sits directly under TaxPaid and is handled at this level.
        If xmlDoc.SelectSingleNode("//" & RootName & "TaxPaid", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "TaxPaid", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "TaxPaid", nsmgr).ChildNodes(strQry)
                Select Case elem.Name.Replace(RootName, "")
                    Case "TaxesPaid"
                        If elem.HasChildNodes Then
                            For j = 0 To elem.ChildNodes.Count - 1
                                Select Case elem.ChildNodes(j).Name.Replace(RootName, "")
                                    Case "AdvanceTax"
                                        txtAdvTaxPaid.Text = elem.ChildNodes(j).InnerText
                                    Case "TDS"
                                        txtTDSPaid.Text = elem.ChildNodes(j).InnerText
                                    Case "TCS"
                                        txtTCSPaid.Text = elem.ChildNodes(j).InnerText
                                    Case "SelfAssessmentTax"
                                        txtSATaxPaid.Text = elem.ChildNodes(j).InnerText
                                    Case "TotalTaxesPaid"
                                        txtTotalTaxPaid.Text = elem.ChildNodes(j).InnerText
                                End Select
                            Next
                        End If
                    Case "BalTaxPayable"
                        txtTaxPayable.Text = elem.InnerText
                End Select
            Next
        End If
        ' The refund section gives the refund amount and a list of bank accounts, each written as
        ' one row of the bank sheet.
        If xmlDoc.SelectSingleNode("//" & RootName & "Refund", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "Refund", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "Refund", nsmgr).ChildNodes(strQry)
                Select Case elem.Name.Replace(RootName, "")
                    Case "RefundDue"
                        txtRefund.Text = elem.InnerText
                    Case "BankAccountDtls"
                        ' k is declared without an initializer, so it starts at 0. It counts bank
                        ' rows, while temp holds the current child of BankAccountDtls.
                        Dim k As Short, temp As XmlNode
                        If elem.HasChildNodes Then
                            For m As Short = 0 To elem.ChildNodes.Count - 1
                                temp = elem.ChildNodes(m)
                                Select Case temp.Name.Replace(RootName, "")
                                    ' Only AddtnlBankDetails children become rows; other children
                                    ' of BankAccountDtls are ignored.
                                    Case "AddtnlBankDetails"

                                        If temp.HasChildNodes Then
                                            For n As Short = 0 To temp.ChildNodes.Count - 1
                                                ' The spare-row test runs for each field. After one
                                                ' growth RowCount is k + 2, however, so at most one
                                                ' row is added per bank entry.
                                                If k >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                                                Select Case temp.ChildNodes(n).Name.Replace(RootName, "")
                                                    Case "IFSCCode"
                                                        sprSchBA_Sheet1.Cells(k, 0).Text = temp.ChildNodes(n).InnerText
                                                    Case "BankName"
                                                        sprSchBA_Sheet1.Cells(k, 1).Text = temp.ChildNodes(n).InnerText
                                                    Case "BankAccountNo"
                                                        sprSchBA_Sheet1.Cells(k, 2).Text = temp.ChildNodes(n).InnerText
                                                    Case "UseForRefund"
                                                        ' The comparison is case-sensitive: only the exact
                                                        ' text "true" shows "Yes", while "True", "1" or an
                                                        ' empty value show "No".
                                                        sprSchBA_Sheet1.Cells(k, 3).Text = IIf(temp.ChildNodes(n).InnerText = "true", "Yes", "No")
                                                End Select
                                            Next
                                            ' k advances once per AddtnlBankDetails element that
                                            ' has children, so banks occupy consecutive rows in
                                            ' document order.
                                            k += 1
                                        End If
                                End Select
                            Next
                        End If
                End Select
            Next
        End If

        ' The presence test is on Schedule80D, but the loop reads the children of the first
        ' Sec80DSelfFamSrCtznHealth element found anywhere in the document.
        If xmlDoc.SelectSingleNode("//" & RootName & "Schedule80D", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "Sec80DSelfFamSrCtznHealth", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "Sec80DSelfFamSrCtznHealth", nsmgr).ChildNodes(strQry)
                Select Case elem.Name.Replace(RootName, "")
                    Case "SeniorCitizenFlag"
                        ' Each value reads ChildNodes(0), the first child node, which for an
                        ' element holding only text is its text node. An empty element has no
                        ' first child, so ChildNodes(0) returns Nothing and the read raises an
                        ' error that is resumed.
                        If elem.ChildNodes(0).InnerText = "Y" Then
                            ' Self and family flag codes map to combo positions: "Y" selects 0,
                            ' "N" selects 1 and "S" selects 2. Other codes leave the selection
                            ' unchanged.
                            cboSeniorCitizenFlag.SelectedIndex = 0
                        ElseIf elem.ChildNodes(0).InnerText = "N" Then
                            cboSeniorCitizenFlag.SelectedIndex = 1
                        ElseIf elem.ChildNodes(0).InnerText = "S" Then
                            cboSeniorCitizenFlag.SelectedIndex = 2
                        End If
                    Case "SelfAndFamily"
                        txtSelfAndFamily.Text = elem.ChildNodes(0).InnerText
                    Case "HealthInsPremSlfFam"
                        txtHealthInsPremSlfFam.Text = elem.ChildNodes(0).InnerText
                    Case "PrevHlthChckUpSlfFam"
                        txtPrevHlthChckUpSlfFam.Text = elem.ChildNodes(0).InnerText
                    Case "SelfAndFamilySeniorCitizen"
                        txtSelfAndFamilySeniorCitizen.Text = elem.ChildNodes(0).InnerText
                    Case "HlthInsPremSlfFamSrCtzn"
                        txtHlthInsPremSlfFamSrCtzn.Text = elem.ChildNodes(0).InnerText
                    Case "PrevHlthChckUpSlfFamSrCtzn"
                        txtPrevHlthChckUpSlfFamSrCtzn.Text = elem.ChildNodes(0).InnerText
                    Case "MedicalExpSlfFamSrCtzn"
                        txtMedicalExpSlfFamSrCtzn.Text = elem.ChildNodes(0).InnerText

                    ' The parents' flag uses its own codes: "Y" selects 0, "N" selects 1 and "P"
                    ' selects 2.
                    Case "ParentsSeniorCitizenFlag"
                        If elem.ChildNodes(0).InnerText = "Y" Then
                            cboParentsSeniorCitizenFlag.SelectedIndex = 0
                        ElseIf elem.ChildNodes(0).InnerText = "N" Then
                            cboParentsSeniorCitizenFlag.SelectedIndex = 1
                        ElseIf elem.ChildNodes(0).InnerText = "P" Then
                            cboParentsSeniorCitizenFlag.SelectedIndex = 2
                        End If
                    Case "Parents"
                        txtParents.Text = elem.ChildNodes(0).InnerText
                    Case "HlthInsPremParents"
                        txtHlthInsPremParents.Text = elem.ChildNodes(0).InnerText
                    Case "PrevHlthChckUpParents"
                        txtPrevHlthChckUpParents.Text = elem.ChildNodes(0).InnerText
                    Case "ParentsSeniorCitizen"
                        txtParentsSeniorCitizen.Text = elem.ChildNodes(0).InnerText
                    Case "HlthInsPremParentsSrCtzn"
                        txtHlthInsPremParentsSrCtzn.Text = elem.ChildNodes(0).InnerText
                    Case "PrevHlthChckUpParentsSrCtzn"
                        txtPrevHlthChckUpParentsSrCtzn.Text = elem.ChildNodes(0).InnerText
                    Case "MedicalExpParentsSrCtzn"
                        txtMedicalExpParentsSrCtzn.Text = elem.ChildNodes(0).InnerText
                    Case "EligibleAmountOfDedn"
                        ' The eligible deduction amount is copied as given in the file, not summed
                        ' here from the premiums and expenses above.
                        txtEligibleAmountOfDedn.Text = elem.ChildNodes(0).InnerText
                End Select
            Next
        End If

        ' ScheduleDI fills one sheet in two passes. The system-computed list writes section labels
        ' in column 0 and amounts in column 1. k is then reset, and the user list writes labels
        ' and amounts in column 2, row by row in its own order.
        If xmlDoc.SelectSingleNode("//" & RootName & "ScheduleDI", nsmgr).HasChildNodes Then
            Dim k As Short = 0
            ' Only the first InvstDpstPymntDtlSysCalc in the document is read, and every matching
            ' child takes the next row regardless of its amount.
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "InvstDpstPymntDtlSysCalc", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "InvstDpstPymntDtlSysCalc", nsmgr).ChildNodes(strQry)
                ' The spare-row test runs once per child in the first pass only, so the first pass
                ' alone creates the rows.
                If k >= sprSchDI_Sheet1.RowCount - 1 Then
                    sprSchDI_Sheet1.RowCount += 1
                End If
                Select Case elem.Name.Replace(RootName, "")
                    Case "Section80C"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80C"
                        ' The amount is the text of the section element's first child node, which
                        ' for a text-only element is its text.
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80CCC"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80CCC"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80CCDEmployeeOrSE"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80CCDEmployeeOrSE"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80CCD1B"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80CCD1B"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80CCDEmployer"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80CCDEmployer"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80D"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80D"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80DD"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80DD"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80DDB"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80DDB"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80E"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80E"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80EE"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80EE"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80EEA"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80EEA"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80EEB"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80EEB"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80G"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80G"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80GG"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80GG"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80GGA"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80GGA"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80GGC"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80GGC"
                        sprSchDI_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                        k += 1
                End Select
            Next
            ' k is reset so the user list starts again at row 0. Rows pair up only when both lists
            ' hold the same sections in the same order. This pass overwrites column 0 with its own
            ' label and adds no rows.
            k = 0
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "InvstDpstPymntDtlUsr", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "InvstDpstPymntDtlUsr", nsmgr).ChildNodes(strQry)
                Select Case elem.Name.Replace(RootName, "")
                    Case "Section80C"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80C"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80CCC"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80CCC"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80CCDEmployeeOrSE"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80CCDEmployeeOrSE"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80CCD1B"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80CCD1B"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80CCDEmployer"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80CCDEmployer"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80D"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80D"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80DD"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80DD"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80DDB"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80DDB"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80E"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80E"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80EE"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80EE"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80EEA"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80EEA"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80EEB"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80EEB"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80G"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80G"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80GG"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80GG"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80GGA"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80GGA"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                    Case "Section80GGC"
                        sprSchDI_Sheet1.Cells(k, 0).Text = "80GGC"
                        sprSchDI_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        k += 1
                End Select
            Next
        End If
        ' This call sits outside the If, so the DI sheet's Change handler runs whether or not
        ' ScheduleDI was in the file.
        Call sprSchDI_Change(Nothing, Nothing)
        ' Schedule80G is looked up once and tested for Nothing, so a file without it skips this
        ' whole block without raising an error. The queries inside still search the document
        ' again.
        xmlNode = xmlDoc.SelectSingleNode("//" & RootName & "Schedule80G", nsmgr)
        If Not IsNothing(xmlNode) Then
            If xmlDoc.SelectSingleNode("//" & RootName & "Schedule80G", nsmgr).HasChildNodes Then
                For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "Schedule80G", nsmgr).ChildNodes.Count - 1
                    elem = xmlDoc.SelectSingleNode("//" & RootName & "Schedule80G", nsmgr).ChildNodes(strQry)
                    If Not elem Is Nothing Then
                        Select Case elem.Name.Replace(RootName, "")
                            ' In each donation category, k is both the child position and the
                            ' sheet row, so a donee at child position 2 goes into row 2. Total
                            ' elements also take positions; if they came before the donees, the
                            ' rows at their positions would stay empty.
                            Case "Don100Percent"
                                If elem.HasChildNodes Then
                                    For k = 0 To elem.ChildNodes.Count - 1
                                        ' The spare-row test uses the child position, so the sheet
                                        ' always has a row below the highest position reached,
                                        ' including positions used by total elements.
                                        If k >= spr80GA_Sheet1.RowCount - 1 Then
                                            spr80GA_Sheet1.RowCount += 1
                                        End If
                                        Select Case elem.ChildNodes(k).Name.Replace(RootName, "")
                                            Case "DoneeWithPan"
                                                ' DoneeWithPan fields are matched by name, except
                                                ' that AddressDetail's first four children are taken
                                                ' by position. Children 0 and 1 go to columns 1 and
                                                ' 2, child 2 goes through DecodeState into column 3,
                                                ' and child 3 goes to column 4. A different child
                                                ' order puts values in other columns.
                                                If elem.ChildNodes(k).HasChildNodes Then
                                                    Dim tempNode As XmlElement
                                                    For j = 0 To elem.ChildNodes(k).ChildNodes.Count - 1
                                                        tempNode = elem.ChildNodes(k).ChildNodes(j)
                                                        If Not tempNode Is Nothing Then
                                                            Select Case tempNode.Name.Replace(RootName, "")
                                                                Case "DoneeWithPanName"
                                                                    spr80GA_Sheet1.Cells(k, 0).Text = tempNode.InnerText
                                                                Case "DoneePAN"
                                                                    ' The donee PAN goes to column 5, after the four
                                                                    ' address columns, even though it comes before the
                                                                    ' address in this Case list.
                                                                    spr80GA_Sheet1.Cells(k, 5).Text = tempNode.InnerText
                                                                Case "AddressDetail"
                                                                    spr80GA_Sheet1.Cells(k, 1).Text = tempNode.ChildNodes(0).InnerText
                                                                    spr80GA_Sheet1.Cells(k, 2).Text = tempNode.ChildNodes(1).InnerText
                                                                    spr80GA_Sheet1.Cells(k, 3).Text = DecodeState(tempNode.ChildNodes(2).InnerText)
                                                                    spr80GA_Sheet1.Cells(k, 4).Text = tempNode.ChildNodes(3).InnerText
                                                                ' Cash, other-mode, total and eligible amounts fill
                                                                ' columns 6 to 9 of the donee's row.
                                                                Case "DonationAmtCash"
                                                                    spr80GA_Sheet1.Cells(k, 6).Text = tempNode.InnerText
                                                                Case "DonationAmtOtherMode"
                                                                    spr80GA_Sheet1.Cells(k, 7).Text = tempNode.InnerText
                                                                Case "DonationAmt"
                                                                    spr80GA_Sheet1.Cells(k, 8).Text = tempNode.InnerText
                                                                Case "EligibleDonationAmt"
                                                                    spr80GA_Sheet1.Cells(k, 9).Text = tempNode.InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "TotDon100PercentCash"
                                                ' Category totals go to text boxes rather than the
                                                ' sheet, though their positions still count in k.
                                                txtCashDonationA.Text = elem.ChildNodes(k).InnerText
                                            Case "TotDon100PercentOtherMode"
                                                txtOthDonationA.Text = elem.ChildNodes(k).InnerText
                                            Case "TotEligibleDon100Percent"
                                                txtELgAmtDonationA.Text = elem.ChildNodes(k).InnerText
                                            Case "TotDon100Percent"
                                                txtAmtDonationA.Text = elem.ChildNodes(k).InnerText
                                        End Select
                                    Next
                                End If
                            ' The second category repeats the same position-as-row scheme on its
                            ' own sheet and total boxes.
                            Case "Don50PercentNoApprReqd"
                                If elem.HasChildNodes Then
                                    For k = 0 To elem.ChildNodes.Count - 1
                                        If k >= spr80GB_Sheet1.RowCount - 1 Then
                                            spr80GB_Sheet1.RowCount += 1
                                        End If
                                        Select Case elem.ChildNodes(k).Name.Replace(RootName, "")
                                            Case "DoneeWithPan"
                                                If elem.ChildNodes(k).HasChildNodes Then
                                                    Dim tempNode As XmlElement
                                                    For j = 0 To elem.ChildNodes(k).ChildNodes.Count - 1
                                                        tempNode = elem.ChildNodes(k).ChildNodes(j)
                                                        If Not tempNode Is Nothing Then
                                                            Select Case tempNode.Name.Replace(RootName, "")
                                                                Case "DoneeWithPanName"
                                                                    spr80GB_Sheet1.Cells(k, 0).Text = tempNode.InnerText
                                                                Case "DoneePAN"
                                                                    spr80GB_Sheet1.Cells(k, 5).Text = tempNode.InnerText
                                                                Case "AddressDetail"
                                                                    spr80GB_Sheet1.Cells(k, 1).Text = tempNode.ChildNodes(0).InnerText
                                                                    spr80GB_Sheet1.Cells(k, 2).Text = tempNode.ChildNodes(1).InnerText
                                                                    spr80GB_Sheet1.Cells(k, 3).Text = DecodeState(tempNode.ChildNodes(2).InnerText)
                                                                    spr80GB_Sheet1.Cells(k, 4).Text = tempNode.ChildNodes(3).InnerText
                                                                Case "DonationAmtCash"
                                                                    spr80GB_Sheet1.Cells(k, 6).Text = tempNode.InnerText
                                                                Case "DonationAmtOtherMode"
                                                                    spr80GB_Sheet1.Cells(k, 7).Text = tempNode.InnerText
                                                                Case "DonationAmt"
                                                                    spr80GB_Sheet1.Cells(k, 8).Text = tempNode.InnerText
                                                                Case "EligibleDonationAmt"
                                                                    spr80GB_Sheet1.Cells(k, 9).Text = tempNode.InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "TotDon50PercentNoApprReqdCash"
                                                txtCashDonationB.Text = elem.ChildNodes(k).InnerText
                                            Case "TotDon50PercentNoApprReqdOtherMode"
                                                txtOthDonationB.Text = elem.ChildNodes(k).InnerText
                                            Case "TotEligibleDon50Percent"
                                                txtELgAmtDonationB.Text = elem.ChildNodes(k).InnerText
                                            Case "TotDon50PercentNoApprReqd"
                                                txtAmtDonationB.Text = elem.ChildNodes(k).InnerText
                                        End Select
                                    Next
                                End If
                            ' The third category repeats the same scheme on spr80GC_Sheet1 with
                            ' its own totals.
                            Case "Don100PercentApprReqd"
                                If elem.HasChildNodes Then
                                    For k = 0 To elem.ChildNodes.Count - 1
                                        If k >= spr80GC_Sheet1.RowCount - 1 Then
                                            spr80GC_Sheet1.RowCount += 1
                                        End If
                                        Select Case elem.ChildNodes(k).Name.Replace(RootName, "")
                                            Case "DoneeWithPan"
                                                If elem.ChildNodes(k).HasChildNodes Then
                                                    Dim tempNode As XmlElement
                                                    For j = 0 To elem.ChildNodes(k).ChildNodes.Count - 1
                                                        tempNode = elem.ChildNodes(k).ChildNodes(j)
                                                        If Not tempNode Is Nothing Then
                                                            Select Case tempNode.Name.Replace(RootName, "")
                                                                Case "DoneeWithPanName"
                                                                    spr80GC_Sheet1.Cells(k, 0).Text = tempNode.InnerText
                                                                Case "DoneePAN"
                                                                    spr80GC_Sheet1.Cells(k, 5).Text = tempNode.InnerText
                                                                Case "AddressDetail"
                                                                    spr80GC_Sheet1.Cells(k, 1).Text = tempNode.ChildNodes(0).InnerText
                                                                    spr80GC_Sheet1.Cells(k, 2).Text = tempNode.ChildNodes(1).InnerText
                                                                    spr80GC_Sheet1.Cells(k, 3).Text = DecodeState(tempNode.ChildNodes(2).InnerText)
                                                                    spr80GC_Sheet1.Cells(k, 4).Text = tempNode.ChildNodes(3).InnerText
                                                                Case "DonationAmtCash"
                                                                    spr80GC_Sheet1.Cells(k, 6).Text = tempNode.InnerText
                                                                Case "DonationAmtOtherMode"
                                                                    spr80GC_Sheet1.Cells(k, 7).Text = tempNode.InnerText
                                                                Case "DonationAmt"
                                                                    spr80GC_Sheet1.Cells(k, 8).Text = tempNode.InnerText
                                                                Case "EligibleDonationAmt"
                                                                    spr80GC_Sheet1.Cells(k, 9).Text = tempNode.InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "TotDon100PercentApprReqdCash"
                                                txtCashDonationC.Text = elem.ChildNodes(k).InnerText
                                            Case "TotDon100PercentApprReqdOtherMode"
                                                txtOthDonationC.Text = elem.ChildNodes(k).InnerText
                                            Case "TotEligibleDon100PercentApprReqd"
                                                txtELgAmtDonationC.Text = elem.ChildNodes(k).InnerText
                                            Case "TotDon100PercentApprReqd"
                                                txtAmtDonationC.Text = elem.ChildNodes(k).InnerText
                                        End Select
                                    Next
                                End If
                            ' The fourth category repeats the scheme on spr80GD_Sheet1; its cash
                            ' total goes to txtCashDonationd.
                            Case "Don50PercentApprReqd"
                                If elem.HasChildNodes Then
                                    For k = 0 To elem.ChildNodes.Count - 1
                                        If k >= spr80GD_Sheet1.RowCount - 1 Then
                                            spr80GD_Sheet1.RowCount += 1
                                        End If
                                        Select Case elem.ChildNodes(k).Name.Replace(RootName, "")
                                            Case "DoneeWithPan"
                                                If elem.ChildNodes(k).HasChildNodes Then
                                                    Dim tempNode As XmlElement
                                                    For j = 0 To elem.ChildNodes(k).ChildNodes.Count - 1
                                                        tempNode = elem.ChildNodes(k).ChildNodes(j)
                                                        If Not tempNode Is Nothing Then
                                                            Select Case tempNode.Name.Replace(RootName, "")
                                                                Case "DoneeWithPanName"
                                                                    spr80GD_Sheet1.Cells(k, 0).Text = tempNode.InnerText
                                                                Case "DoneePAN"
                                                                    spr80GD_Sheet1.Cells(k, 5).Text = tempNode.InnerText
                                                                Case "AddressDetail"
                                                                    spr80GD_Sheet1.Cells(k, 1).Text = tempNode.ChildNodes(0).InnerText
                                                                    spr80GD_Sheet1.Cells(k, 2).Text = tempNode.ChildNodes(1).InnerText
                                                                    spr80GD_Sheet1.Cells(k, 3).Text = DecodeState(tempNode.ChildNodes(2).InnerText)
                                                                    spr80GD_Sheet1.Cells(k, 4).Text = tempNode.ChildNodes(3).InnerText
                                                                Case "DonationAmtCash"
                                                                    spr80GD_Sheet1.Cells(k, 6).Text = tempNode.InnerText
                                                                Case "DonationAmtOtherMode"
                                                                    spr80GD_Sheet1.Cells(k, 7).Text = tempNode.InnerText
                                                                Case "DonationAmt"
                                                                    spr80GD_Sheet1.Cells(k, 8).Text = tempNode.InnerText
                                                                Case "EligibleDonationAmt"
                                                                    spr80GD_Sheet1.Cells(k, 9).Text = tempNode.InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "TotDon50PercentApprReqdCash"
                                                txtCashDonationd.Text = elem.ChildNodes(k).InnerText
                                            Case "TotDon50PercentApprReqdOtherMode"
                                                txtOthDonationD.Text = elem.ChildNodes(k).InnerText
                                            Case "TotEligibleDon50PercentApprReqd"
                                                txtELgAmtDonationD.Text = elem.ChildNodes(k).InnerText
                                            Case "TotDon50PercentApprReqd"
                                                txtAmtDonationD.Text = elem.ChildNodes(k).InnerText
                                        End Select
                                    Next
                                End If
                            ' The grand totals across the four categories sit directly under
                            ' Schedule80G and go to their own boxes.
                            Case "TotalDonationsUs80GCash"
                                txtTotalCashDonat80G.Text = elem.InnerText
                            Case "TotalDonationsUs80GOtherMode"
                                txtTotalOthDonat80G.Text = elem.InnerText
                            Case "TotalEligibleDonationsUs80G"
                                txtTotEligibleDonat80G.Text = elem.InnerText
                            Case "TotalDonationsUs80G"
                                txtTotalDonat80G.Text = elem.InnerText
                        End Select
                    End If
                Next
            End If
        End If
        ' The presence test is on Schedule80GGA, but the loop reads only the first
        ' DonationDtlsSciRsrchRuralDev element in the document. Each of its children is one field
        ' of a row.
        If xmlDoc.SelectSingleNode("//" & RootName & "Schedule80GGA", nsmgr).HasChildNodes Then
            Dim k As Integer = 0
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "DonationDtlsSciRsrchRuralDev", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "DonationDtlsSciRsrchRuralDev", nsmgr).ChildNodes(strQry)
                ' The spare-row test runs for every field, and because k stays the same until a
                ' row closes, the sheet grows at most once per row.
                If k >= spr80GGA_Sheet1.RowCount - 1 Then
                    spr80GGA_Sheet1.RowCount += 1
                End If
                Select Case elem.Name.Replace(RootName, "")
                    Case "RelevantClauseUndrDedClaimed"
                        ' The clause is set through Value and the remaining columns through Text.
                        ' Every field reads the text of the element's first child node.
                        spr80GGA_Sheet1.Cells(k, 0).Value = elem.ChildNodes(0).InnerText
                    Case "NameOfDonee"
                        spr80GGA_Sheet1.Cells(k, 1).Text = elem.ChildNodes(0).InnerText
                    ' AddressDetail is read by position: children 0 and 1 go to columns 2 and 3,
                    ' child 2 goes through DecodeState into column 4, and child 3 goes into column
                    ' 5.
                    Case "AddressDetail"
                        spr80GGA_Sheet1.Cells(k, 2).Text = elem.ChildNodes(0).InnerText
                        spr80GGA_Sheet1.Cells(k, 3).Text = elem.ChildNodes(1).InnerText
                        spr80GGA_Sheet1.Cells(k, 4).Text = DecodeState(elem.ChildNodes(2).InnerText)
                        spr80GGA_Sheet1.Cells(k, 5).Text = elem.ChildNodes(3).InnerText
                    Case "DoneePAN"
                        spr80GGA_Sheet1.Cells(k, 6).Text = elem.ChildNodes(0).InnerText
                    Case "DonationAmtCash"
                        spr80GGA_Sheet1.Cells(k, 7).Text = elem.ChildNodes(0).InnerText
                    Case "DonationAmtOtherMode"
                        spr80GGA_Sheet1.Cells(k, 8).Text = elem.ChildNodes(0).InnerText
                    Case "DonationAmt"
                        spr80GGA_Sheet1.Cells(k, 9).Text = elem.ChildNodes(0).InnerText
                    ' k advances only on EligibleDonationAmt, so that element closes a row and any
                    ' field after it starts the next row.
                    Case "EligibleDonationAmt"
                        spr80GGA_Sheet1.Cells(k, 10).Text = elem.ChildNodes(0).InnerText
                        k += 1
                End Select
            Next
            ' This Change call is inside the If, so it runs only when Schedule80GGA has children.
            spr80GGA_Change(Nothing, Nothing)
        End If
        ' Each TDSonSalary entry is written at row strQry, its position under TDSonSalaries. Rows
        ' therefore follow document order, and a total element placed last uses no row.
        If xmlDoc.SelectSingleNode("//" & RootName & "TDSonSalaries", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "TDSonSalaries", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "TDSonSalaries", nsmgr).ChildNodes(strQry)
                Select Case elem.Name.Replace(RootName, "")
                    Case "TDSonSalary"
                        ' The spare-row test uses strQry, so the sheet keeps one empty row below
                        ' the entry being written.
                        If strQry >= sprTDS16AB_Sheet1.RowCount - 1 Then
                            sprTDS16AB_Sheet1.RowCount += 1
                        End If
                        If elem.HasChildNodes Then
                            For k = 0 To elem.ChildNodes.Count - 1
                                Select Case elem.ChildNodes.Item(k).Name.Replace(RootName, "")
                                    Case "EmployerOrDeductorOrCollectDetl"
                                        ' EmployerOrDeductorOrCollectDetl is read by position: its
                                        ' first child goes to column 0 and its second to column 1.
                                        sprTDS16AB_Sheet1.Cells(strQry, 0).Value = elem.ChildNodes(k).ChildNodes(0).InnerText
                                        sprTDS16AB_Sheet1.Cells(strQry, 1).Value = elem.ChildNodes(k).ChildNodes(1).InnerText
                                    Case "IncChrgSal"
                                        sprTDS16AB_Sheet1.Cells(strQry, 2).Value = elem.ChildNodes(k).InnerText
                                    Case "TotalTDSSal"
                                        sprTDS16AB_Sheet1.Cells(strQry, 3).Value = elem.ChildNodes(k).InnerText
                                End Select
                            Next
                        End If
                    Case "TotalTDSonSalaries"
                        ' The total of salary TDS goes to a text box; it is copied from the file,
                        ' not summed from the rows.
                        txtTotTaxDeductedFrmSal.Text = elem.InnerText
                End Select
            Next
        End If
        ' TDS other than salary uses the same scheme: each entry's position under the section is
        ' its row, and fields are matched by name.
        If xmlDoc.SelectSingleNode("//" & RootName & "TDSonOthThanSals", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "TDSonOthThanSals", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "TDSonOthThanSals", nsmgr).ChildNodes(strQry)
                Select Case elem.Name.Replace(RootName, "")
                    Case "TDSonOthThanSal"
                        If strQry >= sprTDS16A_Sheet1.RowCount - 1 Then
                            sprTDS16A_Sheet1.RowCount += 1
                        End If
                        If elem.HasChildNodes Then
                            For k = 0 To elem.ChildNodes.Count - 1
                                Select Case elem.ChildNodes.Item(k).Name.Replace(RootName, "")
                                    Case "EmployerOrDeductorOrCollectDetl"
                                        sprTDS16A_Sheet1.Cells(strQry, 0).Value = elem.ChildNodes(k).ChildNodes(0).InnerText
                                        sprTDS16A_Sheet1.Cells(strQry, 1).Value = elem.ChildNodes(k).ChildNodes(1).InnerText
                                    ' UniqueTDSCerNo and AmtForTaxDeduct both write column 2, so
                                    ' when an entry has both, the one later in that entry stays.
                                    Case "UniqueTDSCerNo"
                                        sprTDS16A_Sheet1.Cells(strQry, 2).Value = elem.ChildNodes(k).InnerText
                                    Case "AmtForTaxDeduct"
                                        sprTDS16A_Sheet1.Cells(strQry, 2).Value = elem.ChildNodes(k).InnerText
                                    Case "DeductedYr"
                                        sprTDS16A_Sheet1.Cells(strQry, 3).Value = elem.ChildNodes(k).InnerText
                                    Case "TotTDSOnAmtPaid"
                                        sprTDS16A_Sheet1.Cells(strQry, 4).Value = elem.ChildNodes(k).InnerText
                                    Case "ClaimOutOfTotTDSOnAmtPaid"
                                        sprTDS16A_Sheet1.Cells(strQry, 5).Value = elem.ChildNodes(k).InnerText
                                End Select
                            Next
                        End If
                    Case "TotalTDSonOthThanSals"
                        txtTotAmtClaimed.Text = elem.InnerText
                End Select
            Next
        End If
        ' The Change handler is called outside the If, so it runs even when the section is absent.
        sprTDS16A_Change(Nothing, Nothing)

        ' Each TDS3Details entry is written at its position under ScheduleTDS3Dtls, in the same
        ' way as the two TDS sections above.
        If xmlDoc.SelectSingleNode("//" & RootName & "ScheduleTDS3Dtls", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "ScheduleTDS3Dtls", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "ScheduleTDS3Dtls", nsmgr).ChildNodes(strQry)
                Select Case elem.Name.Replace(RootName, "")
                    Case "TDS3Details"
                        If strQry >= sprTDS26QC_Sheet1.RowCount - 1 Then
                            sprTDS26QC_Sheet1.RowCount += 1
                        End If
                        If elem.HasChildNodes Then
                            For k = 0 To elem.ChildNodes.Count - 1
                                Select Case elem.ChildNodes.Item(k).Name.Replace(RootName, "")
                                    Case "PANofTenant"
                                        ' The tenant PAN, Aadhaar and name are read from the first
                                        ' child node of their elements, while the amount and year
                                        ' fields use the element's own text.
                                        sprTDS26QC_Sheet1.Cells(strQry, 0).Value = elem.ChildNodes(k).ChildNodes(0).InnerText
                                    Case "AadhaarofTenant"
                                        sprTDS26QC_Sheet1.Cells(strQry, 1).Value = elem.ChildNodes(k).ChildNodes(0).InnerText
                                    Case "NameOfTenant"
                                        sprTDS26QC_Sheet1.Cells(strQry, 2).Value = elem.ChildNodes(k).ChildNodes(0).InnerText
                                    Case "GrsRcptToTaxDeduct"
                                        sprTDS26QC_Sheet1.Cells(strQry, 3).Value = elem.ChildNodes(k).InnerText
                                    Case "DeductedYr"
                                        sprTDS26QC_Sheet1.Cells(strQry, 4).Value = elem.ChildNodes(k).InnerText
                                    Case "TDSDeducted"
                                        sprTDS26QC_Sheet1.Cells(strQry, 5).Value = elem.ChildNodes(k).InnerText
                                    Case "TDSClaimed"
                                        sprTDS26QC_Sheet1.Cells(strQry, 6).Value = elem.ChildNodes(k).InnerText
                                End Select
                            Next
                        End If
                    Case "TotalTDS3Details"
                        ' The TDS3 total is copied to its box as given in the file.
                        txtTDS26QC.Text = elem.InnerText
                End Select
            Next
        End If
        ' Like the TDS handler above, this Change call runs whether or not ScheduleTDS3Dtls was
        ' present.
        sprTDS26QC_Change(Nothing, Nothing)

        ' Each TCS entry takes the row at its position under ScheduleTCS, and the collector
        ' details are read by position into columns 0 and 1.
        If xmlDoc.SelectSingleNode("//" & RootName & "ScheduleTCS", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "ScheduleTCS", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "ScheduleTCS", nsmgr).ChildNodes(strQry)
                Select Case elem.Name.Replace(RootName, "")
                    Case "TCS"
                        If strQry >= sprTCS_Sheet1.RowCount - 1 Then
                            sprTCS_Sheet1.RowCount += 1
                        End If
                        If elem.HasChildNodes Then
                            For k = 0 To elem.ChildNodes.Count - 1
                                Select Case elem.ChildNodes.Item(k).Name.Replace(RootName, "")
                                    Case "EmployerOrDeductorOrCollectDetl"
                                        sprTCS_Sheet1.Cells(strQry, 0).Value = elem.ChildNodes(k).ChildNodes(0).InnerText
                                        sprTCS_Sheet1.Cells(strQry, 1).Value = elem.ChildNodes(k).ChildNodes(1).InnerText
                                    Case "AmtTaxCollected"
                                        sprTCS_Sheet1.Cells(strQry, 2).Value = elem.ChildNodes(k).InnerText
                                    Case "CollectedYr"
                                        sprTCS_Sheet1.Cells(strQry, 3).Value = elem.ChildNodes(k).InnerText
                                    Case "TotalTCS"
                                        sprTCS_Sheet1.Cells(strQry, 4).Value = elem.ChildNodes(k).InnerText
                                    Case "AmtTCSClaimedThisYear"
                                        sprTCS_Sheet1.Cells(strQry, 5).Value = elem.ChildNodes(k).InnerText
                                End Select
                            Next
                        End If
                    Case "TotalSchTCS"
                        txtTotalTCS.Text = elem.InnerText
                End Select
            Next
        End If
        ' The TCS sheet's Change handler runs after this block whether or not the section was
        ' present.
        sprTCS_Change(Nothing, Nothing)
        ' Each TaxPayment entry takes the row at its position under TaxPayments; TotalTaxPayments
        ' goes to a text box.
        If xmlDoc.SelectSingleNode("//" & RootName & "TaxPayments", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "TaxPayments", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "TaxPayments", nsmgr).ChildNodes(strQry)
                Select Case elem.Name.Replace(RootName, "")
                    Case "TaxPayment"
                        If strQry >= sprTxPayment_Sheet1.RowCount - 1 Then
                            sprTxPayment_Sheet1.RowCount += 1
                        End If
                        If elem.HasChildNodes Then
                            For k = 0 To elem.ChildNodes.Count - 1
                                Select Case elem.ChildNodes.Item(k).Name.Replace(RootName, "")
                                    Case "PaymentType"
                                        ' Payment type, BSR code and date are set through Text,
                                        ' while the challan number and amount are set through
                                        ' Value.
                                        sprTxPayment_Sheet1.Cells(strQry, 0).Text = elem.ChildNodes(k).InnerText
                                    Case "BSRCode"
                                        ' The BSR code and deposit date are read from the first
                                        ' child node of their elements.
                                        sprTxPayment_Sheet1.Cells(strQry, 1).Text = elem.ChildNodes(k).ChildNodes(0).InnerText
                                    Case "DateDep"
                                        ' The deposit date is reformatted to day/month/year like
                                        ' the other dates. Text CDate cannot parse leaves the cell
                                        ' unchanged.
                                        sprTxPayment_Sheet1.Cells(strQry, 2).Text = Format(CDate(elem.ChildNodes(k).ChildNodes(0).InnerText), "dd/MM/yyyy")
                                    Case "SrlNoOfChaln"
                                        sprTxPayment_Sheet1.Cells(strQry, 3).Value = elem.ChildNodes(k).InnerText
                                    Case "Amt"
                                        sprTxPayment_Sheet1.Cells(strQry, 4).Value = elem.ChildNodes(k).InnerText
                                End Select
                            Next
                        End If
                    Case "TotalTaxPayments"
                        txtTotAdvTxAmt.Text = elem.InnerText
                End Select
            Next
        End If
        ' Verification holds the declaration names and PAN, the capacity code and the place.
        If xmlDoc.SelectSingleNode("//" & RootName & "Verification", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "Verification", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "Verification", nsmgr).ChildNodes(strQry)
                Select Case elem.Name.Replace(RootName, "")
                    Case "Declaration"
                        If elem.HasChildNodes Then
                            For k = 0 To elem.ChildNodes.Count - 1
                                Select Case elem.ChildNodes.Item(k).Name.Replace(RootName, "")
                                    Case "AssesseeVerName"
                                        txtFullName.Text = elem.ChildNodes(k).InnerText
                                    Case "FatherName"
                                        txtFatherName.Text = elem.ChildNodes(k).InnerText
                                    Case "AssesseeVerPAN"
                                        txtVerificationPAN.Text = elem.ChildNodes(k).InnerText
                                End Select
                            Next
                        End If
                    Case "Capacity"
                        ' Capacity "S" selects combo index 0 and "R" selects index 1. Any other
                        ' value leaves the selection unchanged.
                        If elem.InnerText = "S" Then
                            cboCapacity.SelectedIndex = 0
                        ElseIf elem.InnerText = "R" Then
                            cboCapacity.SelectedIndex = 1
                        End If
                    Case "Place"
                        txtFormPlace.Text = elem.InnerText
                    ' The Date element is matched but not copied to any control.
                    Case "Date"
                End Select
            Next
        End If
        ' The preparer section copies its identification number, name and amount into three text
        ' boxes.
        If xmlDoc.SelectSingleNode("//" & RootName & "TaxReturnPreparer", nsmgr).HasChildNodes Then
            For strQry = 0 To xmlDoc.SelectSingleNode("//" & RootName & "TaxReturnPreparer", nsmgr).ChildNodes.Count - 1
                elem = xmlDoc.SelectSingleNode("//" & RootName & "TaxReturnPreparer", nsmgr).ChildNodes(strQry)
                Select Case elem.Name.Replace(RootName, "")
                    Case "IdentificationNoOfTRP"
                        txtTRPIDNo.Text = elem.InnerText
                    Case "NameOfTRP"
                        txtNameOfTRP.Text = elem.InnerText
                    Case "ReImbFrmGov"
                        txtTRPAmount.Text = elem.InnerText
                End Select
            Next
        End If

        ' This reattaches the handler detached before the first section. Errors above are resumed
        ' rather than leaving the method, so they do not skip this line.
        AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged

    End Sub
End Class
