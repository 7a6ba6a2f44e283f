' Fills the frmITR1_19 form from a return XML file by walking the document's sections in a fixed
' order: personal info, filing status, income and deductions, tax computation, taxes paid, refund,
' the 80G and 80GGA schedules, the TDS, TCS and tax payment schedules, verification and the
' preparer. Each section is located by an XPath query on the ITRForm prefix, and its child
' elements are matched by local name and copied into text boxes, combo boxes or FarPoint sheet
' cells. Some codes are translated to display text on the way. Grid sections grow their sheets a
' row at a time and then call the sheet's change routine. Because children are read in document
' order, later elements can depend on rows that earlier ones created, and the deduction section
' relies on this.
Imports System.Xml
Imports FarPoint.Win.Spread
Imports NorraVio.TPITRMod1
Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads FileName into an XmlDocument and pushes every recognised value into the form's
    ''' controls, returning nothing. Existing control contents are overwritten only for elements
    ''' present in the file, so fields absent from the XML keep whatever they held before. A blank
    ''' or rootless file shows a message and returns before any control is touched or the return
    ''' type handler is detached.
    ''' </summary>
    Private Sub ImportITRReturn(FileName As String)

        ' Any runtime error resumes at the following statement instead of leaving the method. A
        ' value that cannot be converted, such as an unparsable date passed to CDate, just leaves
        ' that one control unchanged while the rest of the import continues. It also guarantees
        ' that the AddHandler at the end is reached once RemoveHandler has run.
        On Error Resume Next

        Dim xmlDoc As New XmlDocument
        ' With no resolver, external resources referenced by the file, such as DTDs or entities,
        ' are not fetched while loading.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(FileName)
        ' Used in two ways: as the XPath prefix in every section query, and as the text stripped
        ' from each element's qualified Name before the Select Case. An element written as
        ' ITRForm:PAN therefore compares as PAN. An element with no prefix compares unchanged.
        Dim strSerach As String = "ITRForm:"

        ' The ITRForm prefix must be registered here because the XPath queries below use it.
        ' Without the mapping, SelectSingleNode would raise an error for the undeclared prefix.
        Dim nsmgr As New XmlNamespaceManager(xmlDoc.NameTable)
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")
        nsmgr.AddNamespace("ITR1FORM", "http://incometaxindiaefiling.gov.in/ITR1")


        ' DocumentElement is Nothing when the file has no root element or when Load failed before
        ' reading any content, for example for a missing file. In both cases there is nothing to
        ' import.
        If xmlDoc.DocumentElement Is Nothing Then
            MsgBox("Blank or Invalid XML file, could not load the file", vbInformation + MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Detached so that cboReturnType_SelectedIndexChanged does not run while the form is being
        ' filled. It is attached again as the last statement. Exiting between these two lines
        ' would leave the handler detached.
        RemoveHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        ' Typed as XmlElement while ChildNodes yields XmlNode, so each assignment relies on an
        ' implicit narrowing conversion. The same variable is reused as the current section child
        ' in every block below.
        Dim objnode As XmlElement
        Dim result As Integer

        'Personal Info

        If xmlDoc.SelectSingleNode("//" & strSerach & "PersonalInfo", nsmgr).HasChildNodes = True Then
            ' The same XPath is evaluated again on each pass. Since the document is not modified
            ' during the import, every call returns the same PersonalInfo element, and the loop
            ' index walks its direct children in document order. If the section element is absent,
            ' reading HasChildNodes on Nothing raises an error that On Error Resume Next absorbs
            ' instead of ending the import.
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "PersonalInfo", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "PersonalInfo", nsmgr).ChildNodes.Item(result)
                If objnode Is Nothing Then
                Else
                    ' Only the listed child names are acted on. Any other element in PersonalInfo
                    ' is passed over without error, and a name that appears twice overwrites the
                    ' earlier value in the same control.
                    Select Case objnode.Name.Replace(strSerach, "")
                        Case "AssesseeName"
                            ' The name parts are nested one level down, so each grandchild is
                            ' matched by its own name. Missing parts leave the matching text box
                            ' as it was.
                            If objnode.HasChildNodes Then
                                For idx As Integer = 0 To objnode.ChildNodes.Count - 1
                                    Select Case objnode.ChildNodes.Item(idx).Name.Replace(strSerach, "")
                                        Case "FirstName"
                                            txtFirstName.Text = objnode.ChildNodes.Item(idx).InnerText
                                        Case "MiddleName"
                                            txtMiddleName.Text = objnode.ChildNodes.Item(idx).InnerText
                                        Case "SurNameOrOrgName"
                                            txtLastName.Text = objnode.ChildNodes.Item(idx).InnerText
                                    End Select
                                Next
                            End If
                        Case "PAN"
                            txtPAN.Text = objnode.InnerText
                        Case "Address"
                            ' Each address part is a separate child element, so the order of
                            ' children does not matter here. The Nothing check guards the indexed
                            ' access before Name is read.
                            If objnode.HasChildNodes Then
                                For idx As Integer = 0 To objnode.ChildNodes.Count - 1
                                    If Not objnode.ChildNodes(idx) Is Nothing Then
                                        Select Case objnode.ChildNodes(idx).Name.Replace(strSerach, "")
                                            Case "ResidenceNo"
                                                txtAddress1.Text = objnode.ChildNodes(idx).InnerText
                                            Case "ResidenceName"
                                                txtAddress2.Text = objnode.ChildNodes(idx).InnerText
                                            Case "RoadOrStreet"
                                                txtAddress3.Text = objnode.ChildNodes(idx).InnerText
                                            Case "LocalityOrArea"
                                                txtAddress4.Text = objnode.ChildNodes(idx).InnerText
                                            Case "CityOrTownOrDistrict"
                                                txtCity.Text = objnode.ChildNodes(idx).InnerText
                                            Case "StateCode"
                                                ' The file holds a state code, which goes through
                                                ' DecodeState before being set as the combo's Text.
                                                cboState.Text = DecodeState(objnode.ChildNodes(idx).InnerText)
                                            Case "PinCode"
                                                txtPIN.Text = objnode.ChildNodes(idx).InnerText
                                            Case "MobileNo"
                                                txtMobileNo1.Text = objnode.ChildNodes(idx).InnerText
                                            Case "EmailAddress"
                                                txtEmail.Text = objnode.ChildNodes(idx).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "DOB"
                            ' CDate parses the text using the current culture's conversion rules,
                            ' and Format rewrites it as day/month/four-digit year for the masked
                            ' box. If the text cannot be parsed, the assignment is skipped and the
                            ' mask keeps its previous text.
                            mskDOB.Text = Format(CDate(objnode.InnerText), "dd/MM/yyyy")
                        Case "EmployerCategory"
                            ' Two codes are expanded to display words: GOV becomes Government and
                            ' OTH becomes Others. PSU and NA are shown exactly as stored. Any
                            ' other code leaves the combo unchanged.
                            Select Case objnode.InnerText
                                Case "GOV"
                                    cboEmployerCategory.Text = "Government"
                                Case "OTH"
                                    cboEmployerCategory.Text = "Others"
                                Case "PSU", "NA"
                                    cboEmployerCategory.Text = objnode.InnerText
                            End Select
                        Case "AadhaarCardNo"
                            txtAadharNo.Text = objnode.InnerText
                        Case "AadhaarEnrolmentId"
                            txtAadharId.Text = objnode.InnerText
                    End Select
                End If
            Next
        End If
        'Filing Status 
        Dim idx2 As Integer
        ' Same pattern as PersonalInfo: re-query the section, skip Nothing children, and dispatch
        ' on the name with the prefix stripped.
        If xmlDoc.SelectSingleNode("//" & strSerach & "FilingStatus", nsmgr).HasChildNodes = True Then
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "FilingStatus", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "FilingStatus", nsmgr).ChildNodes(result)
                If objnode Is Nothing Then
                Else
                    Select Case objnode.Name.Replace(strSerach, "")
                        Case "ReturnFileSec"
                            ' Selects the first combo item whose text begins with the two
                            ' characters stored in the file. If no item matches, the current
                            ' selection stays. An item shorter than two characters makes Substring
                            ' raise an error, which ends this search through On Error Resume Next.
                            For idx2 = 0 To cboReturnCode.Items.Count - 1
                                If objnode.InnerText = cboReturnCode.Items(idx2).ToString.Substring(0, 2) Then
                                    cboReturnCode.SelectedIndex = idx2
                                    Exit For
                                End If
                            Next
                        Case "AckNoOriginalReturn"
                            ' AckNoOriginalReturn and ReceiptNo both write txtAcknowNo, so when
                            ' both are present the one appearing later in the document wins.
                            txtAcknowNo.Text = objnode.InnerText
                        Case "NoticeNo"
                            txtNoticeNumber.Text = objnode.InnerText
                        Case "DefRetOrigRetFiledDate"
                            ' DefRetOrigRetFiledDate and OrigRetFiledDate both feed txtRetDate,
                            ' and the later one in document order wins. Both are parsed with CDate
                            ' and shown as dd/MM/yyyy, and unparsable text leaves the box
                            ' unchanged.
                            txtRetDate.Text = Format(CDate(objnode.InnerText), "dd/MM/yyyy")
                        Case "ReceiptNo"
                            txtAcknowNo.Text = objnode.InnerText
                        Case "OrigRetFiledDate"
                            txtRetDate.Text = Format(CDate(objnode.InnerText), "dd/MM/yyyy")
                        Case "NoticeDateUnderSec"
                            ' The notice date is parsed and formatted the same way as the other
                            ' dates, into the masked notice date box.
                            mskNoticeDate.Text = Format(CDate(objnode.InnerText), "dd/MM/yyyy")
                    End Select
                End If
            Next
        End If

        'Income And Deductions
        Dim idx64, idx65 As Short
        ' The largest section. Its children are processed strictly in document order, which
        ' matters further down: DeductUndChapVIA fills rows that UsrDeductUndChapVIA must already
        ' have created.
        If xmlDoc.SelectSingleNode("//" & strSerach & "ITR1_IncomeDeductions", nsmgr).HasChildNodes = True Then
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "ITR1_IncomeDeductions", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "ITR1_IncomeDeductions", nsmgr).ChildNodes(result)
                If objnode Is Nothing Then
                Else
                    Select Case objnode.Name.Replace(strSerach, "")
                        Case "GrossSalary"
                            ' These parent totals are passed over without writing any control.
                            Exit Select
                        Case "Salary"
                            txtSal.Text = objnode.InnerText
                        Case "PerquisitesValue"
                            txtSalPer.Text = objnode.InnerText
                        Case "ProfitsInSalary"
                            txtSalLieu.Text = objnode.InnerText
                        Case "AllwncExemptUs10"
                            ' Reset so the exempt allowance rows start at sheet row 0. idx64 is
                            ' shared with the other grid blocks in this section, so each block
                            ' resets it before use.
                            idx64 = 0
                            If objnode.HasChildNodes Then
                                For idx65 = 0 To objnode.ChildNodes.Count - 1
                                    ' Keeps at least one spare row below the row about to be
                                    ' written. For example, with RowCount 1 and idx64 0, the test
                                    ' 0 >= 0 grows the sheet to 2 rows. The check runs for every
                                    ' child, whatever its name, so unrecognised children can also
                                    ' add rows.
                                    If idx64 >= sprSalAllowance_Sheet1.RowCount - 1 Then sprSalAllowance_Sheet1.RowCount += 1
                                    Select Case objnode.ChildNodes(idx65).Name.Replace(strSerach, "")
                                        Case "AllwncExemptUs10Dtls"
                                            If objnode.ChildNodes(idx65).HasChildNodes Then
                                                For idx66 As Short = 0 To objnode.ChildNodes(idx65).ChildNodes.Count - 1
                                                    Select Case objnode.ChildNodes(idx65).ChildNodes(idx66).Name.Replace(strSerach, "")
                                                        Case "SalNatureDesc"
                                                            ' Column 0 takes the nature description through
                                                            ' Value, while columns 1 and 2 take the other-nature
                                                            ' text and the amount through Text. Each detail
                                                            ' element fills one row.
                                                            sprSalAllowance_Sheet1.Cells(idx64, 0).Value = objnode.ChildNodes(idx65).ChildNodes(idx66).InnerText
                                                        Case "SalOthNatOfInc"
                                                            sprSalAllowance_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).ChildNodes(idx66).InnerText
                                                        Case "SalOthAmount"
                                                            sprSalAllowance_Sheet1.Cells(idx64, 2).Text = objnode.ChildNodes(idx65).ChildNodes(idx66).InnerText
                                                    End Select
                                                Next
                                                ' The row advances only after a detail element that
                                                ' had children, so empty or unrecognised children do
                                                ' not consume a row.
                                                idx64 += 1
                                            End If
                                    End Select
                                Next
                            End If
                            ' Called once after all allowance rows are written, with Nothing for
                            ' both arguments, so whatever it derives from the sheet sees the
                            ' complete imported rows.
                            sprSalAllowance_Change(Nothing, Nothing)
                        Case "NetSalary"
                            txtSalNet.Text = objnode.InnerText
                        Case "DeductionUs16"
                            ' Like GrossSalary, this parent total writes no control.
                            Exit Select
                        Case "DeductionUs16ia"
                            txtSal16iaDed.Text = objnode.InnerText
                        Case "EntertainmentAlw16ii"
                            txtSal16iiDed.Text = objnode.InnerText
                        Case "ProfessionalTaxUs16iii"
                            txtSal16iiiDed.Text = objnode.InnerText
                        Case "IncomeFromSal"
                            txtSalIncome.Text = objnode.InnerText
                        Case "TypeOfHP"
                            ' Maps the house property code to a fixed combo position: S selects
                            ' index 1, L index 0 and D index 2. Any other code keeps the current
                            ' selection.
                            If objnode.InnerText = "S" Then
                                cboHPType.SelectedIndex = 1
                            ElseIf objnode.InnerText = "L" Then
                                cboHPType.SelectedIndex = 0
                            ElseIf objnode.InnerText = "D" Then
                                cboHPType.SelectedIndex = 2
                            End If
                        Case "GrossRentReceived"
                            txtHPRent.Text = objnode.InnerText
                        Case "TaxPaidlocalAuth"
                            txtHPMuncipal.Text = objnode.InnerText
                        Case "AnnualValue"
                            txtHPAnnu.Text = objnode.InnerText
                        Case "StandardDeduction"
                            txtHP30.Text = objnode.InnerText
                        Case "InterestPayable"
                            txtHpInterest.Text = objnode.InnerText
                        Case "ArrearsUnrealizedRentRcvd"
                            txtHPUnrealiseRent.Text = objnode.InnerText
                        Case "TotalIncomeOfHP"
                            txtHouseIncome.Text = objnode.InnerText
                        Case "IncomeOthSrc"
                            txtOtherIncome.Text = objnode.InnerText
                        Case "OthersInc"
                            ' Fills sprOS exactly the way AllwncExemptUs10 fills sprSalAllowance:
                            ' one row per detail element, with description, other nature and
                            ' amount in columns 0 to 2.
                            idx64 = 0
                            If objnode.HasChildNodes Then
                                For idx65 = 0 To objnode.ChildNodes.Count - 1
                                    If idx64 >= sprOS_Sheet1.RowCount - 1 Then sprOS_Sheet1.RowCount += 1
                                    Select Case objnode.ChildNodes(idx65).Name.Replace(strSerach, "")
                                        Case "OthersIncDtlsOthSrc"
                                            If objnode.ChildNodes(idx65).HasChildNodes Then
                                                For idx66 As Short = 0 To objnode.ChildNodes(idx65).ChildNodes.Count - 1
                                                    Select Case objnode.ChildNodes(idx65).ChildNodes(idx66).Name.Replace(strSerach, "")
                                                        Case "OthSrcNatureDesc"
                                                            sprOS_Sheet1.Cells(idx64, 0).Value = objnode.ChildNodes(idx65).ChildNodes(idx66).InnerText
                                                        Case "OthSrcOthNatOfInc"
                                                            sprOS_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).ChildNodes(idx66).InnerText
                                                        Case "OthSrcOthAmount"
                                                            sprOS_Sheet1.Cells(idx64, 2).Text = objnode.ChildNodes(idx65).ChildNodes(idx66).InnerText
                                                    End Select
                                                Next
                                                idx64 += 1
                                            End If
                                    End Select
                                Next
                            End If
                            ' Runs after the other-sources rows are complete, mirroring the salary
                            ' allowance block.
                            sprOS_Change(Nothing, Nothing)
                        Case "DeductionUs57iia"
                            txtDed57iia.Text = objnode.InnerText
                        Case "GrossTotIncome"
                            txtGrossTotalIncome.Text = objnode.InnerText
                        Case "TotalIncome"
                            txtTotalIncome.Text = objnode.InnerText
                        Case "UsrDeductUndChapVIA"
                            ' Builds the deduction grid. Column 0 is the section label, column 1
                            ' the claimed amount and column 3 the user type text. Column 2 is left
                            ' for the allowed amount written later by DeductUndChapVIA. idx64 is
                            ' the next free row.
                            idx64 = 0
                            If objnode.HasChildNodes = True Then
                                For idx65 = 0 To objnode.ChildNodes.Count - 1
                                    If idx64 >= sprDeduction_Sheet1.RowCount - 1 Then sprDeduction_Sheet1.RowCount += 1
                                    ' Unlike the other blocks, this compares the raw Name without
                                    ' stripping the prefix. These cases match only child elements
                                    ' whose qualified name carries no prefix.
                                    Select Case objnode.ChildNodes(idx65).Name
                                        Case "Section80C"
                                            ' Val reads the leading number, so a row is created
                                            ' only for a positive amount. For example, text 150000
                                            ' writes 80C and 150000 into row idx64 and advances
                                            ' idx64 by one. Zero, empty or non-numeric text adds
                                            ' nothing and keeps idx64.
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80C"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        Case "Section80CCC"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80CCC"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        Case "Section80CCDEmployeeOrSE"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80CCDEmployeeOrSE"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        Case "Section80CCDEmployer"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80CCDEmployer"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        Case "Section80CCD1B"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80CCD1B"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        ' Writes the 80D label and the user type text into the
                                        ' current row without advancing idx64. The 80D amounts
                                        ' themselves go to the separate 80D health controls below,
                                        ' not to this grid.
                                        Case "Section80DUsrType"
                                            sprDeduction_Sheet1.Cells(idx64, 0).Text = "80D"
                                            Set80ComboCellTypeText("80D", idx64, sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(idx64, 3).Text = get80DUserTypeText(objnode.ChildNodes(idx65).InnerText)
                                        Case "Section80DHealthInsPremium"
                                            ' The health insurance, medical expenditure and
                                            ' preventive check-up parts each come as a type code
                                            ' and an amount. The codes go through the get80D
                                            ' helpers into the combo boxes, and the amounts go
                                            ' into the matching text boxes.
                                            If objnode.ChildNodes(idx65).HasChildNodes Then
                                                For idx66 As Integer = 0 To objnode.ChildNodes(idx65).ChildNodes.Count - 1
                                                    If Not objnode.ChildNodes(idx65).ChildNodes(idx66) Is Nothing Then
                                                        Select Case objnode.ChildNodes(idx65).ChildNodes(idx66).Name.Replace(strSerach, "")
                                                            Case "HealthInsurancePremium"
                                                                cbo80DHealth.Text = get80DUserTypeText(objnode.ChildNodes(idx65).ChildNodes(idx66).InnerText)
                                                            Case "Sec80DHealthInsurancePremiumUsr"
                                                                txt80DHealth.Text = objnode.ChildNodes(idx65).ChildNodes(idx66).InnerText
                                                            Case "MedicalExpenditure"
                                                                cbo80DMedical.Text = get80DMedicalExpenditureUserTypeText(objnode.ChildNodes(idx65).ChildNodes(idx66).InnerText)
                                                            Case "Sec80DMedicalExpenditureUsr"
                                                                txt80DMedical.Text = objnode.ChildNodes(idx65).ChildNodes(idx66).InnerText
                                                            Case "PreventiveHealthCheckUp"
                                                                cbo80DPreventive.Text = get80DPreventiveHealthCheckUpUserTypeText(objnode.ChildNodes(idx65).ChildNodes(idx66).InnerText)
                                                            Case "Sec80DPreventiveHealthCheckUpUsr"
                                                                txt80DPreventive.Text = objnode.ChildNodes(idx65).ChildNodes(idx66).InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' Type rows and amount rows share one grid row. The
                                        ' UsrType case labels the row and fills column 3 without
                                        ' advancing, and the following Section80DD case writes
                                        ' column 1 into the same row, then advances if the amount
                                        ' is positive. So the type element must come before its
                                        ' amount in the file.
                                        Case "Section80DDUsrType"
                                            sprDeduction_Sheet1.Cells(idx64, 0).Text = "80DD"
                                            Set80ComboCellTypeText("80DD", idx64, sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(idx64, 3).Text = get80DDUserTypeText(objnode.ChildNodes(idx65).InnerText)
                                        Case "Section80DD"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80DD"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        ' Same pairing as 80DD: the type lands in column 3 of the
                                        ' current row and the amount case that follows completes
                                        ' and advances it.
                                        Case "Section80DDBUsrType"
                                            sprDeduction_Sheet1.Cells(idx64, 0).Text = "80DDB"
                                            Set80ComboCellTypeText("80DDB", idx64, sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(idx64, 3).Text = get80DDBUserTypeText(objnode.ChildNodes(idx65).InnerText)
                                        Case "Section80DDB"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80DDB"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        Case "Section80E"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80E"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        Case "Section80EE"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80EE"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        Case "Section80G"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80G"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        Case "Section80GG"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80GG"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        Case "Section80GGC"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80GGC"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        ' Same pairing again for 80U, with the type converted by
                                        ' get80UUserTypeText.
                                        Case "Section80UUsrType"
                                            sprDeduction_Sheet1.Cells(idx64, 0).Text = "80U"
                                            Set80ComboCellTypeText("80U", idx64, sprDeduction_Sheet1)
                                            sprDeduction_Sheet1.Cells(idx64, 3).Text = get80UUserTypeText(objnode.ChildNodes(idx65).InnerText)
                                        Case "Section80U"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80U"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        Case "Section80CCG"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80CCG"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        Case "Section80TTA"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80TTA"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        Case "Section80TTB"
                                            If Val(objnode.ChildNodes(idx65).InnerText) > 0 Then
                                                sprDeduction_Sheet1.Cells(idx64, 0).Text = "80TTB"
                                                sprDeduction_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx65).InnerText
                                                idx64 += 1
                                            End If
                                        ' The claimed total goes straight to txtDeduction rather
                                        ' than into the grid.
                                        Case "TotalChapVIADeductions"
                                            txtDeduction.Text = objnode.ChildNodes(idx65).InnerText
                                    End Select
                                Next
                            End If
                        ' Fills the allowed amounts into column 2 of rows that UsrDeductUndChapVIA
                        ' already created. It relies on that element appearing earlier among the
                        ' section's children. An allowed amount whose label has no row is dropped.
                        Case "DeductUndChapVIA"
                            If objnode.HasChildNodes Then
                                For idx65 = 0 To objnode.ChildNodes.Count - 1
                                    ' As in the claimed block, the raw Name is compared without
                                    ' removing the prefix.
                                    Select Case objnode.ChildNodes(idx65).Name
                                        Case "Section80C"
                                            ' Scans the rows counted by NonEmptyRowCount for the
                                            ' first whose column 0 equals the label, writes the
                                            ' amount into column 2 and stops. With duplicate
                                            ' labels, only the first row receives the allowed
                                            ' amount.
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80C" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80CCC"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80CCC" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80CCDEmployeeOrSE"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80CCDEmployeeOrSE" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80CCDEmployer"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80CCDEmployer" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80CCD1B"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80CCD1B" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        ' 80D has no grid row to update, so its allowed total goes
                                        ' directly to txtTotal80DDeduction.
                                        Case "Section80D"
                                            txtTotal80DDeduction.Text = objnode.ChildNodes.Item(idx65).InnerText
                                        Case "Section80DD"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80DD" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80DDB"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80DDB" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80E"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80E" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80EE"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80EE" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80G"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80G" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80GG"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80GG" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80GGC"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80GGC" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80U"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80U" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80CCG"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80CCG" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80TTA"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80TTA" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        Case "Section80TTB"
                                            For idx66 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(idx66, 0).Text = "80TTB" Then
                                                    sprDeduction_Sheet1.Cells(idx66, 2).Text = objnode.ChildNodes(idx65).InnerText
                                                    Exit For
                                                End If
                                            Next
                                        ' The allowed total goes to txtTotalDeduction, separate
                                        ' from the claimed total in txtDeduction.
                                        Case "TotalChapVIADeductions"
                                            txtTotalDeduction.Text = objnode.ChildNodes(idx65).InnerText

                                    End Select
                                Next
                            End If
                        ' Uses a separate Int16 loop variable because idx65 here holds the last
                        ' child index rather than the counter. Row growth and row advance follow
                        ' the same rules as the salary allowance grid.
                        Case "ExemptIncAgriOthUs10"
                            If objnode.HasChildNodes Then
                                idx64 = 0
                                idx65 = objnode.ChildNodes.Count - 1
                                For idx66 As Short = 0 To idx65
                                    If idx64 >= sprExemptIncome_Sheet1.RowCount - 1 Then sprExemptIncome_Sheet1.RowCount += 1
                                    Select Case objnode.ChildNodes(idx66).Name.Replace(strSerach, "")
                                        Case "ExemptIncAgriOthUs10Dtls"
                                            If objnode.ChildNodes(idx66).HasChildNodes Then
                                                For idx67 As Int16 = 0 To objnode.ChildNodes(idx66).ChildNodes.Count - 1
                                                    Select Case objnode.ChildNodes(idx66).ChildNodes(idx67).Name.Replace(strSerach, "")
                                                        Case "NatureDesc"
                                                            ' Description, other nature and amount go into
                                                            ' columns 0, 1 and 2 of the current exempt income
                                                            ' row.
                                                            sprExemptIncome_Sheet1.Cells(idx64, 0).Value = objnode.ChildNodes(idx66).ChildNodes(idx67).InnerText
                                                        Case "OthNatOfInc"
                                                            sprExemptIncome_Sheet1.Cells(idx64, 1).Text = objnode.ChildNodes(idx66).ChildNodes(idx67).InnerText
                                                        Case "OthAmount"
                                                            sprExemptIncome_Sheet1.Cells(idx64, 2).Text = objnode.ChildNodes(idx66).ChildNodes(idx67).InnerText
                                                    End Select
                                                Next
                                                idx64 += 1
                                            End If
                                    End Select
                                Next
                            End If
                            ' Called once the exempt income rows are complete, with Nothing for
                            ' sender and arguments.
                            sprExemptIncome_Change(Nothing, Nothing)
                    End Select
                End If
            Next
        End If


        ''Tax Computation
        If xmlDoc.SelectSingleNode("//" & strSerach & "ITR1_TaxComputation", nsmgr).HasChildNodes = True Then
            ' Unlike the earlier sections, no Nothing check is made on each child before reading
            ' its Name.
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "ITR1_TaxComputation", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "ITR1_TaxComputation", nsmgr).ChildNodes(result)
                Select Case objnode.Name.Replace(strSerach, "")
                    Case "TotalTaxPayable"
                        txtTaxPayableIncome.Text = objnode.InnerText
                    Case "Rebate87A"
                        txt87A.Text = objnode.InnerText
                    Case "TaxPayableOnRebate"
                        txtTaxPayableAfterRebate.Text = objnode.InnerText
                    Case "EducationCess"
                        txtEducationCess.Text = objnode.InnerText
                    Case "GrossTaxLiability"
                        txtTaxPlusSCEduCess.Text = objnode.InnerText
                    Case "Section89"
                        txtRelief89.Text = objnode.InnerText
                    Case "NetTaxLiability"
                        txtBalanceTaxPayable.Text = objnode.InnerText
                    Case "TotalIntrstPay"
                        txtTotIntrstPayable.Text = objnode.InnerText
                    Case "TotTaxPlusIntrstPay"
                        txtTotTxplsIntrst.Text = objnode.InnerText

                    ' Interest and the late filing fee are nested one level deeper, and each goes
                    ' into its own text box by name.
                    Case "IntrstPay"
                        If objnode.HasChildNodes Then
                            For idx65 = 0 To objnode.ChildNodes.Count - 1
                                Select Case objnode.ChildNodes(idx65).Name.Replace(strSerach, "")
                                    Case "IntrstPayUs234A"
                                        txtInterest234A.Text = objnode.ChildNodes(idx65).InnerText
                                    Case "IntrstPayUs234B"
                                        txtInterest234B.Text = objnode.ChildNodes(idx65).InnerText
                                    Case "IntrstPayUs234C"
                                        txtInterest234C.Text = objnode.ChildNodes(idx65).InnerText
                                    Case "LateFilingFee234F"
                                        txtInterest234F.Text = objnode.ChildNodes(idx65).InnerText
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
        'Taxes Paid
        If xmlDoc.SelectSingleNode("//" & strSerach & "TaxPaid", nsmgr).HasChildNodes = True Then
            ' The taxes paid figures are nested under TaxesPaid, while BalTaxPayable sits beside
            ' it at section level.
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "TaxPaid", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "TaxPaid", nsmgr).ChildNodes(result)
                Select Case objnode.Name.Replace(strSerach, "")
                    Case "TaxesPaid"
                        If objnode.HasChildNodes Then
                            For idx65 = 0 To objnode.ChildNodes.Count - 1
                                Select Case objnode.ChildNodes(idx65).Name.Replace(strSerach, "")
                                    Case "AdvanceTax"
                                        txtAdvTaxPaid.Text = objnode.ChildNodes(idx65).InnerText
                                    Case "TDS"
                                        txtTDSPaid.Text = objnode.ChildNodes(idx65).InnerText
                                    Case "TCS"
                                        txtTCSPaid.Text = objnode.ChildNodes(idx65).InnerText
                                    Case "SelfAssessmentTax"
                                        txtSATaxPaid.Text = objnode.ChildNodes(idx65).InnerText
                                    Case "TotalTaxesPaid"
                                        txtTotalTaxPaid.Text = objnode.ChildNodes(idx65).InnerText
                                End Select
                            Next
                        End If
                    Case "BalTaxPayable"
                        txtTaxPayable.Text = objnode.InnerText
                End Select
            Next
        End If
        'Refund
        Dim idxBank As Short
        ' idxBank is a Short declared without an initial value, so the first bank row written is
        ' row 0.
        If xmlDoc.SelectSingleNode("//" & strSerach & "Refund", nsmgr).HasChildNodes = True Then
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "Refund", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "Refund", nsmgr).ChildNodes(result)
                Select Case objnode.Name.Replace(strSerach, "")
                    Case "RefundDue"
                        txtRefund.Text = objnode.InnerText
                    Case "BankAccountDtls"
                        ' The bank details element holds one primary entry and any number of
                        ' additional entries. Each entry becomes one sprSchBA row, in document
                        ' order.
                        If objnode.HasChildNodes Then
                            Dim objNodeBank As System.Xml.XmlNode
                            For idx65 = 0 To objnode.ChildNodes.Count - 1
                                objNodeBank = objnode.ChildNodes(idx65)
                                Select Case objNodeBank.Name.Replace(strSerach, "")
                                    Case "PriBankDetails"
                                        ' The primary account's first three child elements are
                                        ' read by position, not by name, into columns 0 to 2.
                                        ' Reordering those elements in the file changes which
                                        ' column each lands in. No row growth check is made before
                                        ' this write.
                                        sprSchBA_Sheet1.Cells(idxBank, 0).Text = objNodeBank.ChildNodes(0).InnerText
                                        sprSchBA_Sheet1.Cells(idxBank, 1).Text = objNodeBank.ChildNodes(1).InnerText
                                        sprSchBA_Sheet1.Cells(idxBank, 2).Text = objNodeBank.ChildNodes(2).InnerText
                                        idxBank += 1
                                    Case "AddtnlBankDetails"
                                        ' Each additional entry's children are matched by name, so
                                        ' their order within the entry does not matter. All fields
                                        ' of one entry go into the same row idxBank.
                                        If objNodeBank.HasChildNodes Then
                                            Dim objNodeBankDtl As System.Xml.XmlNode
                                            For idx66 As Int16 = 0 To objNodeBank.ChildNodes.Count - 1
                                                ' The spare-row check runs once per field rather
                                                ' than once per entry, so an entry with several
                                                ' fields can add more than one row.
                                                If idxBank >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                                                objNodeBankDtl = objNodeBank.ChildNodes(idx66)

                                                Select Case objNodeBankDtl.Name.Replace(strSerach, "")
                                                    Case "IFSCCode"
                                                        sprSchBA_Sheet1.Cells(idxBank, 0).Text = objNodeBankDtl.InnerText
                                                    Case "BankName"
                                                        sprSchBA_Sheet1.Cells(idxBank, 1).Text = objNodeBankDtl.InnerText
                                                    Case "BankAccountNo"
                                                        sprSchBA_Sheet1.Cells(idxBank, 2).Text = objNodeBankDtl.InnerText
                                                    Case "UseForRefund"
                                                        ' Only the exact lowercase text true shows Yes.
                                                        ' True, 1 or anything else shows No.
                                                        sprSchBA_Sheet1.Cells(idxBank, 3).Text = IIf(objNodeBankDtl.InnerText = "true", "Yes", "No")
                                                End Select
                                            Next
                                            ' The row advances once per additional entry, after
                                            ' all its fields are written.
                                            idxBank += 1
                                        End If
                                End Select
                            Next
                        End If
                End Select
            Next
        End If

        'Schedule 80g
        If xmlDoc.SelectSingleNode("//" & strSerach & "Schedule80G", nsmgr).HasChildNodes = True Then
            ' Four donation categories share one layout across sprs 80GA to 80GD: donee name in
            ' column 0, address parts in 1 to 4, PAN in 5, cash in 6, other mode in 7, total in 8
            ' and eligible amount in 9. Each category also has four totals that go into text
            ' boxes.
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "Schedule80G", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "Schedule80G", nsmgr).ChildNodes(result)
                If objnode Is Nothing Then
                Else
                    Select Case objnode.Name.Replace(strSerach, "")
                        Case "Don100Percent"
                            If objnode.HasChildNodes Then
                                ' Here the child index itself is the row number. Every child
                                ' position, including the total elements, maps to a row. For
                                ' example, two DoneeWithPan children followed by totals fill rows
                                ' 0 and 1, and the growth check still runs for the total
                                ' positions.
                                For idx64 = 0 To objnode.ChildNodes.Count - 1
                                    If idx64 >= spr80GA_Sheet1.RowCount - 1 Then spr80GA_Sheet1.RowCount += 1
                                    Select Case objnode.ChildNodes(idx64).Name.Replace(strSerach, "")
                                        Case "DoneeWithPan"
                                            If objnode.ChildNodes(idx64).HasChildNodes Then
                                                For idx66 As Integer = 0 To objnode.ChildNodes(idx64).ChildNodes.Count - 1
                                                    ' Each donee field is read through an XmlElement.
                                                    ' The Nothing check skips empty indexed entries
                                                    ' before Name is read.
                                                    Dim objNodeDonation As System.Xml.XmlElement = objnode.ChildNodes(idx64).ChildNodes(idx66)

                                                    If Not objNodeDonation Is Nothing Then
                                                        Select Case objNodeDonation.Name.Replace(strSerach, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GA_Sheet1.Cells(idx64, 0).Text = objNodeDonation.InnerText
                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(idx64, 5).Text = objNodeDonation.InnerText
                                                            Case "AddressDetail"
                                                                ' The address parts are read by position: children
                                                                ' 0, 1 and 3 go in as text, and child 2 is passed
                                                                ' through DecodeState first. Their order in the file
                                                                ' decides the column each lands in.
                                                                spr80GA_Sheet1.Cells(idx64, 1).Text = objNodeDonation.ChildNodes(0).InnerText
                                                                spr80GA_Sheet1.Cells(idx64, 2).Text = objNodeDonation.ChildNodes(1).InnerText
                                                                spr80GA_Sheet1.Cells(idx64, 3).Text = DecodeState(objNodeDonation.ChildNodes(2).InnerText)
                                                                spr80GA_Sheet1.Cells(idx64, 4).Text = objNodeDonation.ChildNodes(3).InnerText
                                                            Case "DonationAmtCash"
                                                                spr80GA_Sheet1.Cells(idx64, 6).Text = objNodeDonation.InnerText
                                                            Case "DonationAmtOtherMode"
                                                                spr80GA_Sheet1.Cells(idx64, 7).Text = objNodeDonation.InnerText
                                                            Case "DonationAmt"
                                                                spr80GA_Sheet1.Cells(idx64, 8).Text = objNodeDonation.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GA_Sheet1.Cells(idx64, 9).Text = objNodeDonation.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' The category totals are siblings of the donee entries
                                        ' and go to the A text boxes. Their positions still
                                        ' advance idx64, which is how the row number is chosen in
                                        ' this loop.
                                        Case "TotDon100PercentCash"
                                            txtCashDonationA.Text = objnode.ChildNodes.Item(idx64).InnerText
                                        Case "TotDon100PercentOtherMode"
                                            txtOthDonationA.Text = objnode.ChildNodes.Item(idx64).InnerText
                                        Case "TotEligibleDon100Percent"
                                            txtELgAmtDonationA.Text = objnode.ChildNodes.Item(idx64).InnerText
                                        Case "TotDon100Percent"
                                            txtAmtDonationA.Text = objnode.ChildNodes.Item(idx64).InnerText
                                    End Select
                                Next
                            End If
                        ' Same structure as the first category, written to spr80GB and the B
                        ' totals.
                        Case "Don50PercentNoApprReqd"
                            If objnode.HasChildNodes Then
                                For idx64 = 0 To objnode.ChildNodes.Count - 1
                                    If idx64 >= spr80GB_Sheet1.RowCount - 1 Then spr80GB_Sheet1.RowCount += 1
                                    Select Case objnode.ChildNodes(idx64).Name.Replace(strSerach, "")
                                        Case "DoneeWithPan"
                                            If objnode.ChildNodes(idx64).HasChildNodes Then
                                                For idx66 As Integer = 0 To objnode.ChildNodes(idx64).ChildNodes.Count - 1
                                                    Dim objNodeDonation As System.Xml.XmlElement = objnode.ChildNodes(idx64).ChildNodes(idx66)
                                                    If Not objNodeDonation Is Nothing Then
                                                        Select Case objNodeDonation.Name.Replace(strSerach, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GB_Sheet1.Cells(idx64, 0).Text = objNodeDonation.InnerText
                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(idx64, 5).Text = objNodeDonation.InnerText
                                                            Case "AddressDetail"
                                                                spr80GB_Sheet1.Cells(idx64, 1).Text = objNodeDonation.ChildNodes(0).InnerText
                                                                spr80GB_Sheet1.Cells(idx64, 2).Text = objNodeDonation.ChildNodes(1).InnerText
                                                                spr80GB_Sheet1.Cells(idx64, 3).Text = DecodeState(objNodeDonation.ChildNodes(2).InnerText)
                                                                spr80GB_Sheet1.Cells(idx64, 4).Text = objNodeDonation.ChildNodes(3).InnerText
                                                            Case "DonationAmtCash"
                                                                spr80GB_Sheet1.Cells(idx64, 6).Text = objNodeDonation.InnerText
                                                            Case "DonationAmtOtherMode"
                                                                spr80GB_Sheet1.Cells(idx64, 7).Text = objNodeDonation.InnerText
                                                            Case "DonationAmt"
                                                                spr80GB_Sheet1.Cells(idx64, 8).Text = objNodeDonation.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GB_Sheet1.Cells(idx64, 9).Text = objNodeDonation.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotDon50PercentNoApprReqdCash"
                                            txtCashDonationB.Text = objnode.ChildNodes.Item(idx64).InnerText
                                        Case "TotDon50PercentNoApprReqdOtherMode"
                                            txtOthDonationB.Text = objnode.ChildNodes.Item(idx64).InnerText
                                        Case "TotEligibleDon50Percent"
                                            txtELgAmtDonationB.Text = objnode.ChildNodes.Item(idx64).InnerText
                                        Case "TotDon50PercentNoApprReqd"
                                            txtAmtDonationB.Text = objnode.ChildNodes.Item(idx64).InnerText
                                    End Select
                                Next
                            End If
                        ' Same structure, written to spr80GC and the C totals.
                        Case "Don100PercentApprReqd"
                            If objnode.HasChildNodes Then
                                For idx64 = 0 To objnode.ChildNodes.Count - 1
                                    If idx64 >= spr80GC_Sheet1.RowCount - 1 Then spr80GC_Sheet1.RowCount += 1
                                    Select Case objnode.ChildNodes(idx64).Name.Replace(strSerach, "")
                                        Case "DoneeWithPan"
                                            If objnode.ChildNodes(idx64).HasChildNodes Then
                                                For idx66 As Integer = 0 To objnode.ChildNodes(idx64).ChildNodes.Count - 1
                                                    Dim objNodeDonation As System.Xml.XmlElement = objnode.ChildNodes(idx64).ChildNodes(idx66)
                                                    If Not objNodeDonation Is Nothing Then
                                                        Select Case objNodeDonation.Name.Replace(strSerach, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GC_Sheet1.Cells(idx64, 0).Text = objNodeDonation.InnerText
                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(idx64, 5).Text = objNodeDonation.InnerText
                                                            Case "AddressDetail"
                                                                spr80GC_Sheet1.Cells(idx64, 1).Text = objNodeDonation.ChildNodes(0).InnerText
                                                                spr80GC_Sheet1.Cells(idx64, 2).Text = objNodeDonation.ChildNodes(1).InnerText
                                                                spr80GC_Sheet1.Cells(idx64, 3).Text = DecodeState(objNodeDonation.ChildNodes(2).InnerText)
                                                                spr80GC_Sheet1.Cells(idx64, 4).Text = objNodeDonation.ChildNodes(3).InnerText
                                                            Case "DonationAmtCash"
                                                                spr80GC_Sheet1.Cells(idx64, 6).Text = objNodeDonation.InnerText
                                                            Case "DonationAmtOtherMode"
                                                                spr80GC_Sheet1.Cells(idx64, 7).Text = objNodeDonation.InnerText
                                                            Case "DonationAmt"
                                                                spr80GC_Sheet1.Cells(idx64, 8).Text = objNodeDonation.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GC_Sheet1.Cells(idx64, 9).Text = objNodeDonation.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotDon100PercentApprReqdCash"
                                            txtCashDonationC.Text = objnode.ChildNodes.Item(idx64).InnerText
                                        Case "TotDon100PercentApprReqdOtherMode"
                                            txtOthDonationC.Text = objnode.ChildNodes.Item(idx64).InnerText
                                        Case "TotEligibleDon100PercentApprReqd"
                                            txtELgAmtDonationC.Text = objnode.ChildNodes.Item(idx64).InnerText
                                        Case "TotDon100PercentApprReqd"
                                            txtAmtDonationC.Text = objnode.ChildNodes.Item(idx64).InnerText
                                    End Select
                                Next
                            End If
                        ' Same structure, written to spr80GD and the D totals.
                        Case "Don50PercentApprReqd"
                            If objnode.HasChildNodes Then
                                For idx64 = 0 To objnode.ChildNodes.Count - 1
                                    If idx64 >= spr80GD_Sheet1.RowCount - 1 Then spr80GD_Sheet1.RowCount += 1
                                    Select Case objnode.ChildNodes(idx64).Name.Replace(strSerach, "")
                                        Case "DoneeWithPan"
                                            If objnode.ChildNodes(idx64).HasChildNodes Then
                                                For idx66 As Integer = 0 To objnode.ChildNodes(idx64).ChildNodes.Count - 1
                                                    Dim objNodeDonation As System.Xml.XmlElement = objnode.ChildNodes(idx64).ChildNodes(idx66)
                                                    If Not objNodeDonation Is Nothing Then
                                                        Select Case objNodeDonation.Name.Replace(strSerach, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GD_Sheet1.Cells(idx64, 0).Text = objNodeDonation.InnerText
                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(idx64, 5).Text = objNodeDonation.InnerText
                                                            Case "AddressDetail"
                                                                spr80GD_Sheet1.Cells(idx64, 1).Text = objNodeDonation.ChildNodes(0).InnerText
                                                                spr80GD_Sheet1.Cells(idx64, 2).Text = objNodeDonation.ChildNodes(1).InnerText
                                                                spr80GD_Sheet1.Cells(idx64, 3).Text = DecodeState(objNodeDonation.ChildNodes(2).InnerText)
                                                                spr80GD_Sheet1.Cells(idx64, 4).Text = objNodeDonation.ChildNodes(3).InnerText
                                                            Case "DonationAmtCash"
                                                                spr80GD_Sheet1.Cells(idx64, 6).Text = objNodeDonation.InnerText
                                                            Case "DonationAmtOtherMode"
                                                                spr80GD_Sheet1.Cells(idx64, 7).Text = objNodeDonation.InnerText
                                                            Case "DonationAmt"
                                                                spr80GD_Sheet1.Cells(idx64, 8).Text = objNodeDonation.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GD_Sheet1.Cells(idx64, 9).Text = objNodeDonation.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotDon50PercentApprReqdCash"
                                            txtCashDonationd.Text = objnode.ChildNodes.Item(idx64).InnerText
                                        Case "TotDon50PercentApprReqdOtherMode"
                                            txtOthDonationD.Text = objnode.ChildNodes.Item(idx64).InnerText
                                        Case "TotEligibleDon50PercentApprReqd"
                                            txtELgAmtDonationD.Text = objnode.ChildNodes.Item(idx64).InnerText
                                        Case "TotDon50PercentApprReqd"
                                            txtAmtDonationD.Text = objnode.ChildNodes.Item(idx64).InnerText
                                    End Select
                                Next
                            End If
                        ' The schedule-wide totals are direct children of Schedule80G, not of any
                        ' category.
                        Case "TotalDonationsUs80GCash"
                            txtTotalCashDonat80G.Text = objnode.InnerText
                        Case "TotalDonationsUs80GOtherMode"
                            txtTotalOthDonat80G.Text = objnode.InnerText
                        Case "TotalEligibleDonationsUs80G"
                            txtTotEligibleDonat80G.Text = objnode.InnerText
                        Case "TotalDonationsUs80G"
                            txtTotalDonat80G.Text = objnode.InnerText
                    End Select
                End If
            Next
        End If
        'Schedule 80gga

        If xmlDoc.SelectSingleNode("//" & strSerach & "Schedule80GGA", nsmgr).HasChildNodes = True Then
            ' The guard checks Schedule80GGA, but the loop reads the children of the first
            ' DonationDtlsSciRsrchRuralDev element found anywhere in the document. idx65 is reset
            ' to 0 to be the current 80GGA row.
            idx65 = 0
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "DonationDtlsSciRsrchRuralDev", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "DonationDtlsSciRsrchRuralDev", nsmgr).ChildNodes(result)
                ' The spare-row rule is applied per field, as in the other grids.
                If idx65 >= spr80GGA_Sheet1.RowCount - 1 Then spr80GGA_Sheet1.RowCount += 1
                Select Case objnode.Name.Replace(strSerach, "")
                    Case "RelevantClauseUndrDedClaimed"
                        ' Each field reads ChildNodes.Item(0). For a leaf element this is its text
                        ' node, so the cell gets the element's text.
                        spr80GGA_Sheet1.Cells(idx65, 0).Value = objnode.ChildNodes.Item(0).InnerText
                    Case "NameOfDonee"
                        spr80GGA_Sheet1.Cells(idx65, 1).Text = objnode.ChildNodes.Item(0).InnerText

                    Case "AddressDetail"
                        spr80GGA_Sheet1.Cells(idx65, 2).Text = objnode.ChildNodes.Item(0).InnerText
                        spr80GGA_Sheet1.Cells(idx65, 3).Text = objnode.ChildNodes.Item(1).InnerText
                        ' The address parts are taken by position, with the third one converted
                        ' through DecodeState, into columns 2 to 5.
                        spr80GGA_Sheet1.Cells(idx65, 4).Text = DecodeState(objnode.ChildNodes.Item(2).InnerText)
                        spr80GGA_Sheet1.Cells(idx65, 5).Text = objnode.ChildNodes.Item(3).InnerText

                    Case "DoneePAN"
                        spr80GGA_Sheet1.Cells(idx65, 6).Text = objnode.ChildNodes.Item(0).InnerText

                    Case "DonationAmtCash"
                        spr80GGA_Sheet1.Cells(idx65, 7).Text = objnode.ChildNodes.Item(0).InnerText

                    Case "DonationAmtOtherMode"
                        spr80GGA_Sheet1.Cells(idx65, 8).Text = objnode.ChildNodes.Item(0).InnerText
                    Case "DonationAmt"
                        spr80GGA_Sheet1.Cells(idx65, 9).Text = objnode.ChildNodes.Item(0).InnerText
                    Case "EligibleDonationAmt"
                        spr80GGA_Sheet1.Cells(idx65, 10).Text = objnode.ChildNodes.Item(0).InnerText
                        ' EligibleDonationAmt ends a donee record. For example, all fields before
                        ' the first EligibleDonationAmt fill row 0, and the fields after it go to
                        ' row 1. A record lacking this element runs into the next record's row.
                        idx65 = idx65 + 1

                End Select
            Next
            ' Called once after all 80GGA rows are written, inside the guard.
            spr80GGA_Change(Nothing, Nothing)
        End If

        ''Schedule TDS1
        If xmlDoc.SelectSingleNode("//" & strSerach & "TDSonSalaries", nsmgr).HasChildNodes = True Then
            ' The row index is the loop counter itself, the child's position within TDSonSalaries.
            ' For example, two TDSonSalary children followed by the total fill rows 0 and 1.
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "TDSonSalaries", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "TDSonSalaries", nsmgr).ChildNodes(result)
                Select Case objnode.Name.Replace(strSerach, "")
                    Case "TDSonSalary"
                        ' Applies the spare-row rule to result, so the sheet has a row ready
                        ' before this child's cells are written.
                        If result >= sprTDS16AB_Sheet1.RowCount - 1 Then sprTDS16AB_Sheet1.RowCount += 1
                        If objnode.HasChildNodes Then
                            For idx65 = 0 To objnode.ChildNodes.Count - 1
                                Select Case objnode.ChildNodes.Item(idx65).Name.Replace(strSerach, "")
                                    Case "EmployerOrDeductorOrCollectDetl"
                                        ' The employer details are read by position: the first two
                                        ' children go into columns 0 and 1.
                                        sprTDS16AB_Sheet1.Cells(result, 0).Value = objnode.ChildNodes(idx65).ChildNodes(0).InnerText
                                        sprTDS16AB_Sheet1.Cells(result, 1).Value = objnode.ChildNodes(idx65).ChildNodes(1).InnerText
                                    Case "IncChrgSal"
                                        sprTDS16AB_Sheet1.Cells(result, 2).Value = objnode.ChildNodes(idx65).InnerText
                                    Case "TotalTDSSal"
                                        sprTDS16AB_Sheet1.Cells(result, 3).Value = objnode.ChildNodes(idx65).InnerText
                                End Select
                            Next
                        End If
                    ' The total element shares the counter sequence but writes a text box instead
                    ' of a row.
                    Case "TotalTDSonSalaries"
                        txtTotTaxDeductedFrmSal.Text = objnode.InnerText
                End Select
            Next
        End If

        'Schedule TDS2

        If xmlDoc.SelectSingleNode("//" & strSerach & "TDSonOthThanSals", nsmgr).HasChildNodes = True Then
            ' Same layout as the salary TDS block, with one row per TDSonOthThanSal child at its
            ' own position.
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "TDSonOthThanSals", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "TDSonOthThanSals", nsmgr).ChildNodes(result)
                Select Case objnode.Name.Replace(strSerach, "")
                    Case "TDSonOthThanSal"
                        If result >= sprTDS16A_Sheet1.RowCount - 1 Then sprTDS16A_Sheet1.RowCount += 1
                        If objnode.HasChildNodes Then
                            For idx65 = 0 To objnode.ChildNodes.Count - 1
                                Select Case objnode.ChildNodes.Item(idx65).Name.Replace(strSerach, "")
                                    Case "EmployerOrDeductorOrCollectDetl"
                                        sprTDS16A_Sheet1.Cells(result, 0).Value = objnode.ChildNodes(idx65).ChildNodes(0).InnerText
                                        sprTDS16A_Sheet1.Cells(result, 1).Value = objnode.ChildNodes(idx65).ChildNodes(1).InnerText
                                    ' UniqueTDSCerNo and AmtForTaxDeduct both write column 2, so
                                    ' when both are present the one later in the entry wins.
                                    Case "UniqueTDSCerNo"
                                        sprTDS16A_Sheet1.Cells(result, 2).Value = objnode.ChildNodes(idx65).InnerText
                                    Case "AmtForTaxDeduct"
                                        sprTDS16A_Sheet1.Cells(result, 2).Value = objnode.ChildNodes(idx65).InnerText
                                    Case "DeductedYr"
                                        sprTDS16A_Sheet1.Cells(result, 3).Value = objnode.ChildNodes(idx65).InnerText
                                    Case "TotTDSOnAmtPaid"
                                        sprTDS16A_Sheet1.Cells(result, 4).Value = objnode.ChildNodes(idx65).InnerText
                                    Case "ClaimOutOfTotTDSOnAmtPaid"
                                        sprTDS16A_Sheet1.Cells(result, 5).Value = objnode.ChildNodes(idx65).InnerText
                                End Select
                            Next
                        End If
                    Case "TotalTDSonOthThanSals"
                        txtTotAmtClaimed.Text = objnode.InnerText
                End Select
            Next
        End If
        ' Called outside the If, so it runs even when this section had no children.
        sprTDS16A_Change(Nothing, Nothing)
        'Schedule TDS 3
        If xmlDoc.SelectSingleNode("//" & strSerach & "ScheduleTDS3Dtls", nsmgr).HasChildNodes = True Then
            ' One row per TDS3Details child at its position within the section, in sprTDS26QC.
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "ScheduleTDS3Dtls", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "ScheduleTDS3Dtls", nsmgr).ChildNodes(result)
                Select Case objnode.Name.Replace(strSerach, "")
                    Case "TDS3Details"
                        If result >= sprTDS26QC_Sheet1.RowCount - 1 Then sprTDS26QC_Sheet1.RowCount += 1
                        If objnode.HasChildNodes Then
                            For idx65 = 0 To objnode.ChildNodes.Count - 1
                                Select Case objnode.ChildNodes.Item(idx65).Name.Replace(strSerach, "")
                                    Case "PANofTenant"
                                        ' The tenant PAN and name read their first child node. For
                                        ' a leaf element that is its own text, the same as
                                        ' InnerText.
                                        sprTDS26QC_Sheet1.Cells(result, 0).Value = objnode.ChildNodes(idx65).ChildNodes(0).InnerText
                                    Case "NameOfTenant"
                                        sprTDS26QC_Sheet1.Cells(result, 1).Value = objnode.ChildNodes(idx65).ChildNodes(0).InnerText
                                    Case "GrsRcptToTaxDeduct"
                                        sprTDS26QC_Sheet1.Cells(result, 2).Value = objnode.ChildNodes(idx65).InnerText
                                    Case "DeductedYr"
                                        sprTDS26QC_Sheet1.Cells(result, 3).Value = objnode.ChildNodes(idx65).InnerText
                                    Case "TDSDeducted"
                                        sprTDS26QC_Sheet1.Cells(result, 4).Value = objnode.ChildNodes(idx65).InnerText
                                    Case "TDSClaimed"
                                        sprTDS26QC_Sheet1.Cells(result, 5).Value = objnode.ChildNodes(idx65).InnerText
                                End Select
                            Next
                        End If
                    Case "TotalTDS3Details"
                        txtTDS26QC.Text = objnode.InnerText
                End Select
            Next
        End If
        ' Called outside the If, like the other TDS change calls.
        sprTDS26QC_Change(Nothing, Nothing)
        'Schedule TCS
        If xmlDoc.SelectSingleNode("//" & strSerach & "ScheduleTCS", nsmgr).HasChildNodes = True Then
            ' One row per TCS child at its position. The collector details are read by position,
            ' as in the TDS blocks.
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "ScheduleTCS", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "ScheduleTCS", nsmgr).ChildNodes(result)
                Select Case objnode.Name.Replace(strSerach, "")
                    Case "TCS"
                        If result >= sprTCS_Sheet1.RowCount - 1 Then sprTCS_Sheet1.RowCount += 1
                        If objnode.HasChildNodes Then
                            For idx65 = 0 To objnode.ChildNodes.Count - 1
                                Select Case objnode.ChildNodes.Item(idx65).Name.Replace(strSerach, "")
                                    Case "EmployerOrDeductorOrCollectDetl"
                                        sprTCS_Sheet1.Cells(result, 0).Value = objnode.ChildNodes(idx65).ChildNodes(0).InnerText
                                        sprTCS_Sheet1.Cells(result, 1).Value = objnode.ChildNodes(idx65).ChildNodes(1).InnerText
                                    Case "AmtTaxCollected"
                                        sprTCS_Sheet1.Cells(result, 2).Value = objnode.ChildNodes(idx65).InnerText
                                    Case "CollectedYr"
                                        sprTCS_Sheet1.Cells(result, 3).Value = objnode.ChildNodes(idx65).InnerText
                                    Case "TotalTCS"
                                        sprTCS_Sheet1.Cells(result, 4).Value = objnode.ChildNodes(idx65).InnerText
                                    Case "AmtTCSClaimedThisYear"
                                        sprTCS_Sheet1.Cells(result, 5).Value = objnode.ChildNodes(idx65).InnerText
                                End Select
                            Next
                        End If
                    Case "TotalSchTCS"
                        txtTotalTCS.Text = objnode.InnerText
                End Select
            Next
        End If
        ' Called outside the If, so it runs even when there is no TCS schedule.
        sprTCS_Change(Nothing, Nothing)
        'TaxPayment
        If xmlDoc.SelectSingleNode("//" & strSerach & "TaxPayments", nsmgr).HasChildNodes = True Then
            ' One row per TaxPayment child at its position in sprTxPayment. The total goes to a
            ' text box.
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "TaxPayments", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "TaxPayments", nsmgr).ChildNodes(result)
                Select Case objnode.Name.Replace(strSerach, "")
                    Case "TaxPayment"
                        If result >= sprTxPayment_Sheet1.RowCount - 1 Then sprTxPayment_Sheet1.RowCount += 1
                        If objnode.HasChildNodes Then
                            For idx65 = 0 To objnode.ChildNodes.Count - 1
                                Select Case objnode.ChildNodes.Item(idx65).Name.Replace(strSerach, "")
                                    Case "PaymentType"
                                        sprTxPayment_Sheet1.Cells(result, 0).Text = objnode.ChildNodes(idx65).InnerText
                                    Case "BSRCode"
                                        ' The BSR code reads the first child node, which for a
                                        ' leaf element is its text.
                                        sprTxPayment_Sheet1.Cells(result, 1).Text = objnode.ChildNodes(idx65).ChildNodes(0).InnerText
                                    Case "DateDep"
                                        ' The deposit date is parsed by CDate and shown as
                                        ' dd/MM/yyyy. An unparsable date leaves the cell as it
                                        ' was.
                                        sprTxPayment_Sheet1.Cells(result, 2).Text = Format(CDate(objnode.ChildNodes(idx65).ChildNodes(0).InnerText), "dd/MM/yyyy")
                                    Case "SrlNoOfChaln"
                                        sprTxPayment_Sheet1.Cells(result, 3).Value = (objnode.ChildNodes(idx65).InnerText)
                                    Case "Amt"
                                        sprTxPayment_Sheet1.Cells(result, 4).Value = (objnode.ChildNodes(idx65).InnerText)
                                End Select
                            Next
                        End If
                    Case "TotalTaxPayments"
                        txtTotAdvTxAmt.Text = objnode.InnerText
                End Select
            Next
        End If
        'Verification
        If xmlDoc.SelectSingleNode("//" & strSerach & "Verification", nsmgr).HasChildNodes = True Then
            ' The declaration names are nested under Declaration, while Capacity and Place are
            ' direct children of Verification.
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "Verification", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "Verification", nsmgr).ChildNodes(result)
                Select Case objnode.Name.Replace(strSerach, "")
                    Case "Declaration"
                        If objnode.HasChildNodes Then
                            For idx65 = 0 To objnode.ChildNodes.Count - 1
                                Select Case objnode.ChildNodes.Item(idx65).Name.Replace(strSerach, "")
                                    Case "AssesseeVerName"
                                        txtFullName.Text = objnode.ChildNodes(idx65).InnerText
                                    Case "FatherName"
                                        txtFatherName.Text = objnode.ChildNodes(idx65).InnerText
                                    Case "AssesseeVerPAN"
                                        txtVerificationPAN.Text = objnode.ChildNodes(idx65).InnerText
                                End Select
                            Next
                        End If
                    Case "Capacity"
                        ' Capacity code S selects index 0 and R selects index 1. Other codes keep
                        ' the current selection.
                        If objnode.InnerText = "S" Then
                            cboCapacity.SelectedIndex = 0
                        ElseIf objnode.InnerText = "R" Then
                            cboCapacity.SelectedIndex = 1
                        End If
                    Case "Place"
                        txtFormPlace.Text = objnode.InnerText
                    ' The verification date is matched but not copied to any control.
                    Case "Date"

                End Select
            Next
        End If

        'Tax Return Preparer
        If xmlDoc.SelectSingleNode("//" & strSerach & "TaxReturnPreparer", nsmgr).HasChildNodes Then
            ' The preparer's ID, name and amount are flat children, each copied to its text box by
            ' name.
            For result = 0 To xmlDoc.SelectSingleNode("//" & strSerach & "TaxReturnPreparer", nsmgr).ChildNodes.Count - 1
                objnode = xmlDoc.SelectSingleNode("//" & strSerach & "TaxReturnPreparer", nsmgr).ChildNodes(result)

                Select Case objnode.Name.Replace(strSerach, "")
                    Case "IdentificationNoOfTRP"
                        txtTRPIDNo.Text = objnode.InnerText
                    Case "NameOfTRP"
                        txtNameOfTRP.Text = objnode.InnerText
                    Case "ReImbFrmGov"
                        txtTRPAmount.Text = objnode.InnerText

                End Select
            Next


        End If
        ' Reattaches the handler detached before the import. Because of On Error Resume Next, this
        ' runs even when earlier statements failed, so the handler is not lost.
        AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged

    End Sub
End Class
