' Loads a saved income tax return XML file into this form, copying values from the file's blocks
' into its text boxes, combo boxes, masked boxes and spread sheets. ImportITRReturn parses the
' file with a namespace manager and then visits the top-level blocks in a fixed order: personal
' info, filing status, updated-return part A, income and deductions, tax computation, taxes paid,
' refund, 80D, part B, the optional schedules, verification and preparer. Within each block it
' routes every child by its element name after stripping the ITRForm: prefix. Grid blocks keep
' their own or shared row counters, grow sheets one row ahead of the row being written, and
' several grid change handlers are then called directly with Nothing arguments. The return type
' combo's change handler is detached for the load and reattached at the end.
Imports System.IO
Imports System.Xml
Imports FarPoint.Win.Spread
Imports System.Runtime.InteropServices
Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the XML file at FileName. It only writes to controls and never clears
    ''' them first, so a control keeps its earlier value when the file has no matching element, and
    ''' grid rows from an earlier load stay beyond the rows rewritten here. PersonalInfo,
    ''' FilingStatus, PartA_139_8A, ITR1_IncomeDeductions, ITR1_TaxComputation, TaxPaid, Refund,
    ''' Schedule80D, PartB-ATI and Verification are queried without a Nothing check, so the file
    ''' must contain each of them; if one is missing, SelectSingleNode returns Nothing and the
    ''' HasChildNodes call raises a NullReferenceException. The schedules from ScheduleDI onward are
    ''' checked first and skipped when absent.
    ''' </summary>
    Private Sub ImportITRReturn(FileName As String)
        Dim xmlDoc As XmlDocument
        Dim xmlFormElem As XmlNode
        xmlDoc = New XmlDocument
        ' Clearing the resolver stops Load from fetching any external DTD or entity the file
        ' refers to, so parsing works from the file's own content alone. Load raises an exception
        ' for a missing file or malformed XML; there is no Try block in this method, so that
        ' exception goes straight to the caller before any control is touched.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(FileName)
        ' Serves two purposes: it is the prefix in XPath queries such as //ITRForm:PersonalInfo,
        ' bound to the master namespace below, and it is the text removed from each node's Name
        ' before matching. Name carries the prefix the file itself wrote, so stripping works when
        ' the file also uses ITRForm; for example ITRForm:PAN becomes PAN, while an element
        ' written with a different prefix keeps it and falls through the Select Case.
        Dim strFormName As String = "ITRForm:"
        Dim nsmgr As XmlNamespaceManager = New XmlNamespaceManager(xmlDoc.NameTable)
        ' Binding the ITRForm prefix to the master namespace lets the XPath lookups find elements
        ' by namespace, whatever prefix the file declares for that namespace. Without this
        ' registration, SelectSingleNode would raise an exception on the unknown ITRForm prefix in
        ' every query.
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")
        nsmgr.AddNamespace("ITR1FORM", "http://incometaxindiaefiling.gov.in/ITR1")
        ' oNode is typed XmlElement while ChildNodes yields XmlNode, so each assignment converts
        ' implicitly; the children walked through oNode must be elements, because a comment or
        ' text node in those positions fails the conversion with an InvalidCastException. oNodes
        ' only holds the result of the optional-schedule lookups so it can be tested for Nothing.
        Dim oNodes As XmlNode, oNode As XmlElement
        ' i walks the children of a top-level block, j the next level down, k and l deeper levels;
        ' j is also reused as the row counter for the 80GGA grid and as the row index for the four
        ' 80G grids, so its value from one block is never carried into another.
        Dim i As Integer, j As Integer, k As Integer, l As Integer
        Dim strElemName As String
        ' When the loaded document has no root element only a message is shown; no control
        ' changes, and the handler detach step, which sits in the Else branch, does not run.
        If xmlDoc.DocumentElement Is Nothing Then
            MsgBox("Blank or Invalid XML file, could not load the file", vbInformation)
        Else
            'For each repeation of any node within the xml nodes

            RemoveHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
            ' Just before this test the cboReturnType change handler is detached, so any change to
            ' that combo's selection while the form is being filled does not run
            ' cboReturnType_SelectedIndexChanged; it is reattached at the end. The PersonalInfo
            ' lookup is re-evaluated on each loop pass and each time returns the first
            ' PersonalInfo element in document order, so a second element of that name elsewhere
            ' is ignored.
            If xmlDoc.SelectSingleNode("//" & strFormName & "PersonalInfo", nsmgr).HasChildNodes Then
                For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "PersonalInfo", nsmgr).ChildNodes.Count - 1
                    ' Children are read by position, so the order of elements inside PersonalInfo
                    ' does not matter; each child is routed by its unprefixed name, and names not
                    ' listed below are passed over without effect.
                    oNode = xmlDoc.SelectSingleNode("//" & strFormName & "PersonalInfo", nsmgr).ChildNodes.Item(i)
                    'For each elements in Personal Info block
                    If oNode IsNot Nothing Then
                        ' Replace removes the prefix text wherever it occurs in the name; under
                        ' XML namespaces a colon only separates prefix from local name, so in
                        ' practice just the leading ITRForm: is removed.
                        strElemName = oNode.Name.Replace(strFormName, "")
                        Select Case strElemName
                            Case "AssesseeName"
                                If oNode.HasChildNodes Then
                                    ' The three name parts are matched one by one, so a file
                                    ' without MiddleName leaves txtMiddleName holding whatever it
                                    ' showed before the import.
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        Select Case oNode.ChildNodes.Item(j).Name.Replace(strFormName, "")
                                            Case "FirstName" : txtFirstName.Text = oNode.ChildNodes.Item(j).InnerText
                                            Case "MiddleName" : txtMiddleName.Text = oNode.ChildNodes.Item(j).InnerText
                                            Case "SurNameOrOrgName" : txtLastName.Text = oNode.ChildNodes.Item(j).InnerText
                                        End Select
                                    Next
                                End If
                            ' The PAN text is copied as written, with no trimming, case change or
                            ' format check.
                            Case "PAN" : txtPAN.Text = oNode.InnerText
                            Case "Address"
                                'For each elements in address block
                                If oNode.HasChildNodes Then
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        ' Address children are matched by name, so the order of
                                        ' the address parts in the file does not matter; text and
                                        ' comment children carry names such as #text and match no
                                        ' case.
                                        If oNode.ChildNodes.Item(j) IsNot Nothing Then
                                            Select Case oNode.ChildNodes.Item(j).Name.Replace(strFormName, "")
                                                Case "ResidenceNo" : txtAddress1.Text = oNode.ChildNodes.Item(j).InnerText
                                                Case "ResidenceName" : txtAddress2.Text = oNode.ChildNodes.Item(j).InnerText
                                                Case "RoadOrStreet" : txtAddress3.Text = oNode.ChildNodes.Item(j).InnerText
                                                Case "LocalityOrArea" : txtAddress4.Text = oNode.ChildNodes.Item(j).InnerText
                                                Case "CityOrTownOrDistrict" : txtCity.Text = oNode.ChildNodes.Item(j).InnerText
                                                ' StateCode holds a code that DecodeState turns into
                                                ' the text placed in cboState; the same helper
                                                ' decodes donee state codes in the 80G and 80GGA
                                                ' grids further down.
                                                Case "StateCode" : cboState.Text = DecodeState(oNode.ChildNodes.Item(j).InnerText)
                                                Case "PinCode" : txtPIN.Text = oNode.ChildNodes.Item(j).InnerText
                                                ' Mobile number and e-mail are copied as raw text
                                                ' into their boxes; no country code or format is
                                                ' added.
                                                Case "MobileNo" : txtMobileNo1.Text = oNode.ChildNodes.Item(j).InnerText
                                                Case "EmailAddress" : txtEmail.Text = oNode.ChildNodes.Item(j).InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                            ' CDate parses the text with the current culture's rules and Format
                            ' rewrites it as day/month/year for the masked box, so an ISO
                            ' year-month-day value ends up with day first. An empty or unparsable
                            ' value raises an InvalidCastException, which stops the import at this
                            ' point.
                            Case "DOB" : mskDOB.Text = Format(CDate(oNode.InnerText), "dd/MM/yyyy")
                            Case "EmployerCategory"
                                ' Each short category code is replaced by the display text written
                                ' into the combo's Text; a code not in this list leaves
                                ' cboEmployerCategory unchanged.
                                Select Case oNode.InnerText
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
                            ' The Aadhaar number and the enrolment id go to separate boxes; when
                            ' one of the two elements is absent, its box keeps its earlier value.
                            Case "AadhaarCardNo" : txtAadharNo.Text = oNode.InnerText
                            Case "AadhaarEnrolmentId" : txtAadharId.Text = oNode.InnerText
                        End Select
                    End If
                Next
            End If
            ' FilingStatus is required like PersonalInfo. Some pairs of elements share one
            ' control: AckNoOriginalReturn and ReceiptNo both fill txtAcknowNo, and
            ' DefRetOrigRetFiledDate and OrigRetFiledDate both fill txtRetDate, so when both
            ' members of a pair are present the one later in the file is what remains on screen.
            If xmlDoc.SelectSingleNode("//" & strFormName & "FilingStatus", nsmgr).HasChildNodes Then
                For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "FilingStatus", nsmgr).ChildNodes.Count - 1
                    oNode = xmlDoc.SelectSingleNode("//" & strFormName & "FilingStatus", nsmgr).ChildNodes(i)
                    If oNode IsNot Nothing Then
                        ' Names are stripped the same way as in PersonalInfo, so the same prefix
                        ' rule applies to every FilingStatus child.
                        strElemName = oNode.Name.Replace(strFormName, "")
                        Select Case strElemName
                            Case "ReturnFileSec"
                                ' Selects the return code by comparing the section value with the
                                ' first two characters of each combo item's text and stopping at
                                ' the first match. For example a value of 12 selects the first
                                ' item whose text begins with 12; a value with no match leaves the
                                ' selection as it was, and an item whose text is shorter than two
                                ' characters makes Substring throw.
                                For j = 0 To cboReturnCode.Items.Count - 1
                                    If oNode.InnerText = cboReturnCode.Items(j).ToString.Substring(0, 2) Then cboReturnCode.SelectedIndex = j : Exit For
                                Next
                            ' IIf maps exactly Y to Yes and anything else, including lowercase y
                            ' or an empty element, to No; this Y test is used for the yes/no flags
                            ' throughout the method, with the refund account flag as the one case
                            ' compared against true instead.
                            Case "SeventhProvisio139" : cboSevenProvo.Text = IIf(oNode.InnerText = "Y", "Yes", "No")
                            Case "DepAmtAggAmtExcd1CrPrYrFlg" : cboDiposited1Crore.Text = IIf(oNode.InnerText = "Y", "Yes", "No")
                            ' Each amount element sits beside its flag and is copied as text; the
                            ' code does not check that the matching flag is Yes before filling the
                            ' amount box.
                            Case "AmtSeventhProvisio139i" : txtDiposited1Crore.Text = oNode.InnerText
                            Case "IncrExpAggAmt2LkTrvFrgnCntryFlg" : cboTravelExpenses.Text = IIf(oNode.InnerText = "Y", "Yes", "No")
                            Case "AmtSeventhProvisio139ii" : txtTravelExpenses.Text = oNode.InnerText
                            Case "IncrExpAggAmt1LkElctrctyPrYrFlg" : cboElectric.Text = IIf(oNode.InnerText = "Y", "Yes", "No")
                            Case "AmtSeventhProvisio139iii" : txtElectric.Text = oNode.InnerText
                            Case "AckNoOriginalReturn" : txtAcknowNo.Text = oNode.InnerText
                            Case "NoticeNo" : txtNoticeNumber.Text = oNode.InnerText
                            ' Dates of the original return are converted with CDate and shown as
                            ' day/month/year, so an empty date element raises an exception here
                            ' just as an empty DOB does.
                            Case "DefRetOrigRetFiledDate" : txtRetDate.Text = Format(CDate(oNode.InnerText), "dd/MM/yyyy")
                            Case "ReceiptNo" : txtAcknowNo.Text = oNode.InnerText
                            Case "OrigRetFiledDate" : txtRetDate.Text = Format(CDate(oNode.InnerText), "dd/MM/yyyy")
                            ' The notice date goes to a masked box, using the same CDate and
                            ' day/month/year conversion as the other dates.
                            Case "NoticeDateUnderSec" : mskNoticeDate.Text = Format(CDate(oNode.InnerText), "dd/MM/yyyy")
                        End Select
                    End If
                Next
            End If
            ' RowNo is declared once and reused as the row index for several grids; it is set back
            ' to 0 at the start of the depreciation details, the bank accounts and part B, while
            ' the reasons grid starts from this initial 0.
            Dim RowNo As Integer = 0
            ' The updated-return part A block must be present. Its identity fields go to the
            ' txtITRU and mskITRU controls, which are separate from the personal info boxes filled
            ' earlier, so the two sets show different values when the file's two blocks differ.
            If xmlDoc.SelectSingleNode("//" & strFormName & "PartA_139_8A", nsmgr).HasChildNodes() Then      'ITR 1
                For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "PartA_139_8A", nsmgr).ChildNodes.Count - 1
                    oNode = xmlDoc.SelectSingleNode("//" & strFormName & "PartA_139_8A", nsmgr).ChildNodes(i)
                    If oNode IsNot Nothing Then
                        ' Names in this block are stripped of the ITRForm: prefix before matching,
                        ' as in the earlier blocks.
                        strElemName = oNode.Name.Replace(strFormName, "")
                        Select Case strElemName
                            Case "PAN" : mskITRUPAN.Text = oNode.InnerText
                            Case "Name" : txtITRUAssesseeName.Text = oNode.InnerText
                            Case "AadhaarCardNo" : txtITRUAdhaarNo.Text = oNode.InnerText
                            Case "AadhaarEnrolmentId" : txtITRUAdhaarId.Text = oNode.InnerText
                            ' AssessmentYear is recognised but not loaded into any control, so
                            ' whatever the form already shows for the year is kept.
                            Case "AssessmentYear"
                            ' The previously-filed flag follows the Y to Yes, otherwise No rule.
                            Case "PreviouslyFiledForThisAY" : cboITRUAssyr.Text = IIf(oNode.InnerText = "Y", "Yes", "No")
                            ' The file holds a 1-based choice number and subtracting one gives the
                            ' combo index. For example 2 becomes 2.0 after CDbl, minus one is 1.0,
                            ' and CInt gives index 1; a value of 0 gives -1, which clears the
                            ' selection, and an empty or non-numeric value makes CDbl throw.
                            Case "PreviouslyFiledForThisAY_139_8A" : cboITRUField139.SelectedIndex = CInt(CDbl(oNode.InnerText) - 1)
                            Case "Applicable_139_8A"
                                ' Applicable_139_8A carries the earlier return's form, its
                                ' acknowledgement number and its filing date; the children are
                                ' read by name, so their order is free.
                                For j = 0 To oNode.ChildNodes.Count - 1
                                    Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                        Case "ITRForm" : cboITRUITRType.Text = oNode.ChildNodes(j).InnerText
                                        Case "AcknowledgementNo" : txtITRUAck.Text = oNode.ChildNodes.Item(j).InnerText
                                        ' The earlier filing date goes through CDate and
                                        ' day/month/year formatting like the other dates.
                                        Case "OrigRetFiledDate" : mskITRUDate.Text = Format(CDate(oNode.ChildNodes.Item(j).InnerText), "dd/MM/yyyy")
                                    End Select
                                Next
                            Case "LaidOutIn_139_8A" : cboITRUfill139.Text = IIf(oNode.InnerText = "Y", "Yes", "No")
                            ' ITRFormUpdatingInc is put straight into the combo's Text, without
                            ' mapping a code to display text.
                            Case "ITRFormUpdatingInc" : cboITRUpdatingInc.Text = oNode.InnerText

                            Case "UpdatingInc"
                                For j = 0 To oNode.ChildNodes.Count - 1
                                    Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                        Case "ReasonsForUpdatingIncDtls"
                                            ' Grows the reasons grid so a spare row follows the
                                            ' row being written: with RowCount 3 and RowNo 2, 2 >=
                                            ' 2 adds a row, making 4, and row 2 is filled while
                                            ' row 3 stays empty. The other grids in this method
                                            ' use the same test against their own counters.
                                            If RowNo >= sprITRUReasons_Sheet1.RowCount - 1 Then sprITRUReasons_Sheet1.RowCount += 1
                                            ' Each ReasonsForUpdatingIncDtls child fills column 0
                                            ' of one row, then RowNo moves on; other children of
                                            ' UpdatingInc are ignored and consume no row.
                                            sprITRUReasons_Sheet1.Cells(RowNo, 0).Value = oNode.ChildNodes.Item(j).InnerText
                                            RowNo += 1
                                    End Select
                                Next
                            ' Val returns 0 for an empty or non-numeric element, giving index -1
                            ' and clearing the combo; a value of 3 selects index 2, so the combo's
                            ' items must stay in the order of the file's numbering.
                            Case "UpdatedReturnDuringPeriod" : cboITRUTaxReturn.SelectedIndex = Val(oNode.InnerText) - 1
                            ' RetrntoRedCarriedFL carries the unabsorbed depreciation flag and the
                            ' per-year details that go into sprITRUReturn.
                            Case "RetrntoRedCarriedFL"
                                If oNode.HasChildNodes Then
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                            Case "UnabsorbedDepreciation" : cboITRUTaxcredit.Text = IIf(oNode.ChildNodes(j).InnerText = "Y", "Yes", "No")
                                            Case "UDYear"
                                                ' RowNo is set back to 0 here so the year details
                                                ' are written from the top of sprITRUReturn,
                                                ' regardless of how many reason rows were written
                                                ' before.
                                                RowNo = 0
                                                If oNode.HasChildNodes Then
                                                    ' The year details are taken from the last child of
                                                    ' RetrntoRedCarriedFL; its three known fields fill
                                                    ' columns 0 to 2 of row RowNo, with the two flags
                                                    ' turned into Yes or No, and any other child name
                                                    ' only grows the grid.
                                                    Dim rNode As XmlNode = oNode.LastChild
                                                    For k = 0 To rNode.ChildNodes.Count - 1
                                                        Select Case rNode.ChildNodes(k).Name.Replace(strFormName, "")
                                                            Case "UnabsorbedDepreciationYear" : sprITRUReturn_Sheet1.Cells(RowNo, 0).Text = rNode.ChildNodes(k).InnerText
                                                            Case "RevisedReturnFile" : sprITRUReturn_Sheet1.Cells(RowNo, 1).Text = IIf(rNode.ChildNodes(k).InnerText = "Y", "Yes", "No")
                                                            Case "UpdatedReturnFile" : sprITRUReturn_Sheet1.Cells(RowNo, 2).Text = IIf(rNode.ChildNodes(k).InnerText = "Y", "Yes", "No")
                                                            Case Else
                                                                If RowNo >= sprITRUReturn_Sheet1.RowCount - 1 Then sprITRUReturn_Sheet1.RowCount += 1
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
            ' The income and deductions block is required and holds salary, house property, other
            ' sources, chapter VI-A and exempt income values, each routed by its stripped element
            ' name.
            If xmlDoc.SelectSingleNode("//" & strFormName & "ITR1_IncomeDeductions", nsmgr).HasChildNodes() Then  ' ITR 1
                For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "ITR1_IncomeDeductions", nsmgr).ChildNodes.Count - 1
                    oNode = xmlDoc.SelectSingleNode("//" & strFormName & "ITR1_IncomeDeductions", nsmgr).ChildNodes(i)
                    If oNode IsNot Nothing Then
                        strElemName = oNode.Name.Replace(strFormName, "")
                        Select Case strElemName
                            ' GrossSalary and DeductionUs16 are matched but not loaded; their
                            ' component values and the resulting income figures are copied
                            ' instead.
                            Case "GrossSalary"
                            Case "Salary" : txtSal.Text = oNode.InnerText
                            Case "PerquisitesValue" : txtSalPer.Text = oNode.InnerText
                            Case "ProfitsInSalary" : txtSalLieu.Text = oNode.InnerText
                            Case "AllwncExemptUs10"
                                If oNode.HasChildNodes Then
                                    ' AllwRowNo counts the allowance rows; each
                                    ' AllwncExemptUs10Dtls child that has children becomes one row
                                    ' with its nature, description and amount in columns 0 to 2,
                                    ' and AllwRowNo moves on only after such a row.
                                    Dim AllwRowNo As Int16 = 0
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        ' The row check runs for each child, including ones that
                                        ' are not details elements, so the grid can gain an extra
                                        ' blank row at its end.
                                        If AllwRowNo >= sprSalAllowance_Sheet1.RowCount - 1 Then sprSalAllowance_Sheet1.RowCount += 1
                                        Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                            Case "AllwncExemptUs10Dtls"
                                                ' A details element with no children writes nothing
                                                ' and leaves AllwRowNo where it was, so the next
                                                ' details element takes the same row.
                                                If oNode.ChildNodes(j).HasChildNodes Then
                                                    For k = 0 To oNode.ChildNodes(j).ChildNodes.Count - 1

                                                        Select Case oNode.ChildNodes(j).ChildNodes(k).Name.Replace(strFormName, "")
                                                            Case "SalNatureDesc" : sprSalAllowance_Sheet1.Cells(AllwRowNo, 0).Value = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "SalOthNatOfInc" : sprSalAllowance_Sheet1.Cells(AllwRowNo, 1).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "SalOthAmount" : sprSalAllowance_Sheet1.Cells(AllwRowNo, 2).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                    AllwRowNo += 1
                                                End If
                                        End Select
                                    Next
                                End If
                                ' Calls the allowance grid's change handler directly, with Nothing
                                ' for sender and event data, once the rows are filled; it runs
                                ' even when AllwncExemptUs10 has no children, so that handler must
                                ' accept Nothing arguments.
                                sprSalAllowance_Change(Nothing, Nothing)
                            ' Net salary and the section 16 deductions are copied as the file
                            ' states them; nothing here recomputes them from the grid or the
                            ' salary parts.
                            Case "NetSalary" : txtSalNet.Text = oNode.InnerText
                            Case "DeductionUs16"
                            Case "DeductionUs16ia" : txtSal16iaDed.Text = oNode.InnerText
                            Case "EntertainmentAlw16ii" : txtSal16iiDed.Text = oNode.InnerText
                            Case "ProfessionalTaxUs16iii" : txtSal16iiiDed.Text = oNode.InnerText
                            ' IncomeFromSal is the salary income figure taken as written, not
                            ' derived from the boxes filled above.
                            Case "IncomeFromSal" : txtSalIncome.Text = oNode.InnerText


                            ' House property type codes map to fixed combo positions: L to 0, S to
                            ' 1, D to 2. Any other code leaves the selection unchanged, so the
                            ' combo's item order must stay in step with this mapping.
                            Case "TypeOfHP"
                                If oNode.InnerText = "S" Then
                                    cboHPType.SelectedIndex = 1
                                ElseIf oNode.InnerText = "L" Then
                                    cboHPType.SelectedIndex = 0
                                ElseIf oNode.InnerText = "D" Then
                                    cboHPType.SelectedIndex = 2
                                End If


                            ' House property figures are copied as text, without recomputing
                            ' annual value or the standard deduction from rent and local tax.
                            Case "GrossRentReceived" : txtHPRent.Text = oNode.InnerText
                            Case "TaxPaidlocalAuth" : txtHPMuncipal.Text = oNode.InnerText
                            Case "AnnualValue" : txtHPAnnu.Text = oNode.InnerText
                            Case "StandardDeduction" : txtHP30.Text = oNode.InnerText
                            Case "InterestPayable" : txtHpInterest.Text = oNode.InnerText
                            Case "ArrearsUnrealizedRentRcvd" : txtHPUnrealiseRent.Text = oNode.InnerText
                            Case "TotalIncomeOfHP" : txtHouseIncome.Text = oNode.InnerText
                            ' IncomeOthSrc is the other sources total, while the OthersInc block
                            ' below fills the grid of individual items.
                            Case "IncomeOthSrc" : txtOtherIncome.Text = oNode.InnerText
                            ' Works like the allowance grid: each OthersIncDtlsOthSrc child that
                            ' has children fills one row of sprOS, with nature, description and
                            ' amount in columns 0 to 2, and then OSRowNo advances.
                            Case "OthersInc"
                                If oNode.HasChildNodes Then                 'For each elements in other source income block
                                    Dim OSRowNo As Int16 = 0
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        ' The same spare-row test as the allowance grid, applied
                                        ' for each child of OthersInc.
                                        If OSRowNo >= sprOS_Sheet1.RowCount - 1 Then sprOS_Sheet1.RowCount += 1
                                        Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                            Case "OthersIncDtlsOthSrc"
                                                If oNode.ChildNodes(j).HasChildNodes Then
                                                    For k = 0 To oNode.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case oNode.ChildNodes(j).ChildNodes(k).Name.Replace(strFormName, "")
                                                            Case "OthSrcNatureDesc" : sprOS_Sheet1.Cells(OSRowNo, 0).Value = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "OthSrcOthNatOfInc" : sprOS_Sheet1.Cells(OSRowNo, 1).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "OthSrcOthAmount" : sprOS_Sheet1.Cells(OSRowNo, 2).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                    OSRowNo += 1
                                                End If
                                        End Select
                                    Next
                                End If
                                ' sprOS_Change is called directly with Nothing arguments after the
                                ' rows are written, even when OthersInc had no children.
                                sprOS_Change(Nothing, Nothing)
                            Case "DeductionUs57iia" : txtDed57iia.Text = oNode.InnerText
                            Case "GrossTotIncome" : txtGrossTotalIncome.Text = oNode.InnerText
                            ' The yes/no flag for investments made for chapter VI-A uses the Y to
                            ' Yes rule.
                            Case "DepPayInvClmUndDednVIA" : cboDepPayInvClmUndDednVIA.Text = IIf(oNode.InnerText = "Y", "Yes", "No")
                            Case "TotalIncome" : txtTotalIncome.Text = oNode.InnerText
                            ' Claimed chapter VI-A deductions: each section with a positive amount
                            ' gets its own row in sprDeduction, with the section label in column 0
                            ' and the claimed amount in column 1; the allowed amounts are filled
                            ' into column 2 later from DeductUndChapVIA. DedRowNo starts at 0, so
                            ' rows left from an earlier load are overwritten from the top.
                            Case "UsrDeductUndChapVIA"
                                Dim DedRowNo As Int16 = 0
                                If oNode.HasChildNodes Then

                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        ' The grid grows ahead of DedRowNo for each child,
                                        ' including children that turn out to create no row.
                                        If DedRowNo >= sprDeduction_Sheet1.RowCount - 1 Then sprDeduction_Sheet1.RowCount += 1

                                        ' Unlike the other blocks, names here are compared as
                                        ' written, without removing the ITRForm: prefix, so these
                                        ' section children match only when the file writes them
                                        ' unprefixed.
                                        Select Case oNode.ChildNodes(j).Name
                                            Case "Section80C"

                                                ' Val reads the leading number in the text, so 1500
                                                ' gives 1500 and an empty or non-numeric element
                                                ' gives 0; a zero amount creates no row and DedRowNo
                                                ' does not move, so the next positive section takes
                                                ' that row.
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80C"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80CCC"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80CCC"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80CCDEmployeeOrSE"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80CCDEmployeeOrSE"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80CCDEmployer"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80CCDEmployer"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80CCD1B"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80CCD1B"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80D"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80D"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            ' The 80DD user type labels the current row and puts
                                            ' its type text in column 3 without advancing
                                            ' DedRowNo, so the Section80DD amount that follows
                                            ' lands on the same row. This relies on
                                            ' Section80DDUsrType coming before Section80DD; if
                                            ' that amount is zero, the next positive section
                                            ' overwrites the label on this row while the column 3
                                            ' text stays.
                                            Case "Section80DDUsrType"
                                                sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80DD"
                                                ' Set80ComboCellTypeText is called with the section,
                                                ' the row and the sheet before column 3 is written,
                                                ' so that row is prepared for this section before
                                                ' get80DDUserTypeText's result is stored there.
                                                Set80ComboCellTypeText("80DD", DedRowNo, sprDeduction_Sheet1)
                                                sprDeduction_Sheet1.Cells(DedRowNo, 3).Text = get80DDUserTypeText(oNode.ChildNodes(j).InnerText)
                                            Case "Section80DD"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80DD"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            ' Same pattern as 80DD: the type row is shared with
                                            ' the Section80DDB amount that follows it, and
                                            ' DedRowNo only moves when that amount is positive.
                                            Case "Section80DDBUsrType"
                                                sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80DDB"
                                                Set80ComboCellTypeText("80DDB", DedRowNo, sprDeduction_Sheet1)
                                                sprDeduction_Sheet1.Cells(DedRowNo, 3).Text = get80DDBUserTypeText(oNode.ChildNodes(j).InnerText)
                                            Case "Section80DDB"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80DDB"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80E"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80E"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80EE"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80EE"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80EEA"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80EEA"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            ' The EE-series sections each follow the
                                            ' positive-amount rule, so a file listing 80EE, 80EEA
                                            ' and 80EEB with only 80EEB above zero produces a
                                            ' single 80EEB row.
                                            Case "Section80EEB"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80EEB"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80G"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80G"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80GG"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80GG"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80GGA"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80GGA"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80GGC"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80GGC"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            ' Same pattern for 80U: the user type text lands in
                                            ' column 3 of the row that the Section80U amount then
                                            ' fills.
                                            Case "Section80UUsrType"
                                                sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80U"
                                                Set80ComboCellTypeText("80U", DedRowNo, sprDeduction_Sheet1)
                                                sprDeduction_Sheet1.Cells(DedRowNo, 3).Text = get80UUserTypeText(oNode.ChildNodes(j).InnerText)
                                            Case "Section80U"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80U"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80TTA"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80TTA"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If
                                            Case "Section80TTB"
                                                If Val(oNode.ChildNodes(j).InnerText) > 0 Then
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 0).Text = "80TTB"
                                                    sprDeduction_Sheet1.Cells(DedRowNo, 1).Text = oNode.ChildNodes(j).InnerText
                                                    DedRowNo = DedRowNo + 1
                                                End If

                                            ' The claimed total from this block goes to
                                            ' txtDeduction; the total from DeductUndChapVIA goes
                                            ' to txtTotalDeduction.
                                            Case "TotalChapVIADeductions"
                                                txtDeduction.Text = oNode.ChildNodes(j).InnerText
                                        End Select
                                    Next
                                End If
                            ' Allowed deductions: for each section, the first row of sprDeduction
                            ' whose column 0 holds the section label gets the amount in column 2.
                            ' Those rows exist only when UsrDeductUndChapVIA came earlier in the
                            ' file and listed that section with a positive amount; otherwise the
                            ' allowed amount finds no row and is dropped.
                            Case "DeductUndChapVIA"
                                If oNode.HasChildNodes Then

                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        ' Names are again compared without stripping the prefix,
                                        ' matching the claimed block above.
                                        Select Case oNode.ChildNodes(j).Name
                                            Case "Section80C"

                                                ' The search is bounded by the sheet's
                                                ' NonEmptyRowCount; for example with rows 0 to 2
                                                ' labelled 80C, 80D and 80G, a Section80D value is
                                                ' written into row 1, column 2, and Exit For stops
                                                ' at that first match.
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80C" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next


                                            Case "Section80CCC"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80CCC" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80CCDEmployeeOrSE"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80CCDEmployeeOrSE" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80CCDEmployer"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80CCDEmployer" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80CCD1B"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80CCD1B" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80D"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80D" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            ' The 80DD label is looked up like any other, so it
                                            ' finds the row shared by the user type and amount,
                                            ' provided that row kept its label.
                                            Case "Section80DD"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80DD" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80DDB"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80DDB" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80E"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80E" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80EE"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80EE" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80EEA"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80EEA" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80EEB"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80EEB" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80G"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80G" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80GG"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80GG" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80GGA"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80GGA" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80GGC"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80GGC" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            ' Labels must match exactly, including case, so the
                                            ' label strings written by the claimed block and the
                                            ' ones searched here must stay identical if either is
                                            ' changed.
                                            Case "Section80U"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80U" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80TTA"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80TTA" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next
                                            Case "Section80TTB"
                                                For k = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                    If sprDeduction_Sheet1.Cells(k, 0).Text = "80TTB" Then
                                                        sprDeduction_Sheet1.Cells(k, 2).Text = oNode.ChildNodes(j).InnerText
                                                        Exit For
                                                    End If
                                                Next

                                            ' The allowed total goes to txtTotalDeduction,
                                            ' separate from the claimed total in txtDeduction.
                                            Case "TotalChapVIADeductions" : txtTotalDeduction.Text = oNode.ChildNodes(j).InnerText
                                        End Select
                                    Next
                                End If
                            ' Exempt income works like the allowance and other sources grids: each
                            ' ExemptIncAgriOthUs10Dtls child with children fills one row with
                            ' nature, description and amount, and ExemptRowNo advances after it.
                            Case "ExemptIncAgriOthUs10"
                                If oNode.HasChildNodes Then
                                    Dim ExemptRowNo As Int16 = 0
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        ' The spare-row test runs for each child of the exempt
                                        ' income block, as in the other grids.
                                        If ExemptRowNo >= sprExemptIncome_Sheet1.RowCount - 1 Then sprExemptIncome_Sheet1.RowCount += 1
                                        Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                            Case "ExemptIncAgriOthUs10Dtls"
                                                If oNode.ChildNodes(j).HasChildNodes Then
                                                    For k = 0 To oNode.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case oNode.ChildNodes(j).ChildNodes(k).Name.Replace(strFormName, "")
                                                            Case "NatureDesc" : sprExemptIncome_Sheet1.Cells(ExemptRowNo, 0).Value = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "OthNatOfInc" : sprExemptIncome_Sheet1.Cells(ExemptRowNo, 1).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "OthAmount" : sprExemptIncome_Sheet1.Cells(ExemptRowNo, 2).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                    ExemptRowNo += 1
                                                End If
                                        End Select
                                    Next
                                End If
                                ' sprExemptIncome_Change is called directly with Nothing
                                ' arguments, whether or not the block had any children.
                                sprExemptIncome_Change(Nothing, Nothing)
                        End Select
                    End If
                Next
            End If
            ' The tax computation block is required; its children are not tested for Nothing and
            ' are assigned to oNode directly, so each must be an element.
            If xmlDoc.SelectSingleNode("//" & strFormName & "ITR1_TaxComputation", nsmgr).HasChildNodes Then
                For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "ITR1_TaxComputation", nsmgr).ChildNodes.Count - 1
                    oNode = xmlDoc.SelectSingleNode("//" & strFormName & "ITR1_TaxComputation", nsmgr).ChildNodes(i)
                    strElemName = oNode.Name.Replace(strFormName, "")
                    Select Case strElemName
                        ' Tax figures are copied as the file states them; the rebate, cess and
                        ' liability boxes are not recomputed from one another here.
                        Case "TotalTaxPayable" : txtTaxPayableIncome.Text = oNode.InnerText
                        Case "Rebate87A" : txt87A.Text = oNode.InnerText
                        Case "TaxPayableOnRebate" : txtTaxPayableAfterRebate.Text = oNode.InnerText
                        Case "EducationCess" : txtEducationCess.Text = oNode.InnerText
                        Case "GrossTaxLiability" : txtTaxPlusSCEduCess.Text = oNode.InnerText
                        Case "Section89" : txtRelief89.Text = oNode.InnerText
                        Case "NetTaxLiability" : txtBalanceTaxPayable.Text = oNode.InnerText
                        Case "TotalIntrstPay" : txtTotIntrstPayable.Text = oNode.InnerText      'Interst + Late filling
                        Case "TotTaxPlusIntrstPay" : txtTotTxplsIntrst.Text = oNode.InnerText
                        ' IntrstPay holds the interest under 234A, 234B and 234C and the late fee
                        ' under 234F, each copied by name into its own box.
                        Case "IntrstPay"
                            If oNode.HasChildNodes Then
                                For j = 0 To oNode.ChildNodes.Count - 1
                                    Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                        Case "IntrstPayUs234A" : txtInterest234A.Text = oNode.ChildNodes(j).InnerText
                                        Case "IntrstPayUs234B" : txtInterest234B.Text = oNode.ChildNodes(j).InnerText
                                        Case "IntrstPayUs234C" : txtInterest234C.Text = oNode.ChildNodes(j).InnerText
                                        Case "LateFilingFee234F" : txtInterest234F.Text = oNode.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                    End Select
                Next
            End If
            ' The taxes paid block is required; BalTaxPayable sits directly under it and the paid
            ' amounts sit one level down in TaxesPaid.
            If xmlDoc.SelectSingleNode("//" & strFormName & "TaxPaid", nsmgr).HasChildNodes Then
                For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "TaxPaid", nsmgr).ChildNodes.Count - 1
                    oNode = xmlDoc.SelectSingleNode("//" & strFormName & "TaxPaid", nsmgr).ChildNodes(i)
                    Select Case oNode.Name.Replace(strFormName, "")
                        Case "BalTaxPayable" : txtTaxPayable.Text = oNode.InnerText
                        Case "TaxesPaid"
                            If oNode.HasChildNodes Then
                                ' Advance tax, TDS, TCS, self-assessment tax and their total are
                                ' matched by name, so their order inside TaxesPaid is free.
                                For j = 0 To oNode.ChildNodes.Count - 1
                                    Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                        Case "AdvanceTax" : txtAdvTaxPaid.Text = oNode.ChildNodes(j).InnerText
                                        Case "TDS" : txtTDSPaid.Text = oNode.ChildNodes(j).InnerText
                                        Case "TCS" : txtTCSPaid.Text = oNode.ChildNodes(j).InnerText
                                        Case "SelfAssessmentTax" : txtSATaxPaid.Text = oNode.ChildNodes(j).InnerText
                                        Case "TotalTaxesPaid" : txtTotalTaxPaid.Text = oNode.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                    End Select
                Next
            End If
            ' The refund block is required; RefundDue fills the refund box and BankAccountDtls
            ' fills the bank grid.
            If xmlDoc.SelectSingleNode("//" & strFormName & "Refund", nsmgr).HasChildNodes Then
                For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "Refund", nsmgr).ChildNodes.Count - 1
                    oNode = xmlDoc.SelectSingleNode("//" & strFormName & "Refund", nsmgr).ChildNodes(i)
                    Select Case oNode.Name.Replace(strFormName, "")
                        Case "RefundDue" : txtRefund.Text = oNode.InnerText
                        Case "BankAccountDtls"
                            ' RowNo restarts at 0 so the bank grid is filled from its first row.
                            RowNo = 0
                            If oNode.HasChildNodes Then
                                For j = 0 To oNode.ChildNodes.Count - 1
                                    ' Only AddtnlBankDetails children become rows; any other child
                                    ' of BankAccountDtls is passed over.
                                    Dim BANode As XmlNode = oNode.ChildNodes(j)
                                    Select Case BANode.Name.Replace(strFormName, "")
                                        Case "AddtnlBankDetails"
                                            If BANode.HasChildNodes Then
                                                For k = 0 To BANode.ChildNodes.Count - 1

                                                    ' The row check runs for each field of an account,
                                                    ' but RowNo only advances after all of that
                                                    ' account's fields are read, so at most one row is
                                                    ' added per account.
                                                    If RowNo >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                                                    Dim node As XmlNode = BANode.ChildNodes(k)
                                                    Select Case node.Name.Replace(strFormName, "")
                                                        Case "IFSCCode" : sprSchBA_Sheet1.Cells(RowNo, 0).Text = node.InnerText
                                                        Case "BankName" : sprSchBA_Sheet1.Cells(RowNo, 1).Text = node.InnerText
                                                        Case "BankAccountNo" : sprSchBA_Sheet1.Cells(RowNo, 2).Text = node.InnerText
                                                        ' UseForRefund is compared with the lowercase
                                                        ' literal true; any other text, including 1 or True,
                                                        ' shows No.
                                                        Case "UseForRefund" : sprSchBA_Sheet1.Cells(RowNo, 3).Text = IIf(node.InnerText = "true", "Yes", "No")
                                                    End Select
                                                Next
                                                ' RowNo advances once per account that has children,
                                                ' so the next AddtnlBankDetails fills the following
                                                ' row.
                                                RowNo += 1
                                            End If
                                    End Select
                                Next
                            End If
                    End Select
                Next
            End If
            ' The 80D block is tested through Schedule80D but its values are read from
            ' Sec80DSelfFamSrCtznHealth, which must exist once Schedule80D has children. Each
            ' value is taken from ChildNodes(0), the text node inside the element; an empty
            ' element has no such child, so reading its InnerText fails.
            If xmlDoc.SelectSingleNode("//" & strFormName & "Schedule80D", nsmgr).HasChildNodes Then
                For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "Sec80DSelfFamSrCtznHealth", nsmgr).ChildNodes.Count - 1
                    oNode = xmlDoc.SelectSingleNode("//" & strFormName & "Sec80DSelfFamSrCtznHealth", nsmgr).ChildNodes(i)
                    strElemName = oNode.Name.Replace(strFormName, "")
                    Select Case strElemName
                        Case "SeniorCitizenFlag"
                            ' Y, N and S select indexes 0, 1 and 2; other values leave the combo
                            ' unchanged.
                            If oNode.ChildNodes(0).InnerText = "Y" Then
                                cboSeniorCitizenFlag.SelectedIndex = 0
                            ElseIf oNode.ChildNodes(0).InnerText = "N" Then
                                cboSeniorCitizenFlag.SelectedIndex = 1
                            ElseIf oNode.ChildNodes(0).InnerText = "S" Then
                                cboSeniorCitizenFlag.SelectedIndex = 2
                            End If

                        ' The self and family amounts, with and without the senior citizen case,
                        ' each go to their own box as text.
                        Case "SelfAndFamily" : txtSelfAndFamily.Text = oNode.ChildNodes(0).InnerText
                        Case "HealthInsPremSlfFam" : txtHealthInsPremSlfFam.Text = oNode.ChildNodes(0).InnerText
                        Case "PrevHlthChckUpSlfFam" : txtPrevHlthChckUpSlfFam.Text = oNode.ChildNodes(0).InnerText
                        Case "SelfAndFamilySeniorCitizen" : txtSelfAndFamilySeniorCitizen.Text = oNode.ChildNodes(0).InnerText
                        Case "HlthInsPremSlfFamSrCtzn" : txtHlthInsPremSlfFamSrCtzn.Text = oNode.ChildNodes(0).InnerText
                        Case "PrevHlthChckUpSlfFamSrCtzn" : txtPrevHlthChckUpSlfFamSrCtzn.Text = oNode.ChildNodes(0).InnerText
                        Case "MedicalExpSlfFamSrCtzn" : txtMedicalExpSlfFamSrCtzn.Text = oNode.ChildNodes(0).InnerText

                        ' For parents, Y, N and P select indexes 0, 1 and 2; other values leave
                        ' the combo unchanged, so the combo's item order must match.
                        Case "ParentsSeniorCitizenFlag"
                            If oNode.ChildNodes(0).InnerText = "Y" Then
                                cboParentsSeniorCitizenFlag.SelectedIndex = 0
                            ElseIf oNode.ChildNodes(0).InnerText = "N" Then
                                cboParentsSeniorCitizenFlag.SelectedIndex = 1
                            ElseIf oNode.ChildNodes(0).InnerText = "P" Then
                                cboParentsSeniorCitizenFlag.SelectedIndex = 2
                            End If

                        ' Parent amounts follow the same text-node reading as the self and family
                        ' amounts above.
                        Case "Parents" : txtParents.Text = oNode.ChildNodes(0).InnerText
                        Case "HlthInsPremParents" : txtHlthInsPremParents.Text = oNode.ChildNodes(0).InnerText
                        Case "PrevHlthChckUpParents" : txtPrevHlthChckUpParents.Text = oNode.ChildNodes(0).InnerText
                        Case "ParentsSeniorCitizen" : txtParentsSeniorCitizen.Text = oNode.ChildNodes(0).InnerText
                        Case "HlthInsPremParentsSrCtzn" : txtHlthInsPremParentsSrCtzn.Text = oNode.ChildNodes(0).InnerText
                        Case "PrevHlthChckUpParentsSrCtzn" : txtPrevHlthChckUpParentsSrCtzn.Text = oNode.ChildNodes(0).InnerText
                        Case "MedicalExpParentsSrCtzn" : txtMedicalExpParentsSrCtzn.Text = oNode.ChildNodes(0).InnerText
                        ' The eligible deduction amount is copied as written, not summed from the
                        ' boxes above.
                        Case "EligibleAmountOfDedn" : txtEligibleAmountOfDedn.Text = oNode.ChildNodes(0).InnerText
                    End Select
                Next
            End If
            ' RowNo is reset before part B, although the part B schedules below use their own
            ' counters.
            RowNo = 0
            ' Part B is required. Its direct children hold the income heads, the totals and the
            ' amounts payable or refundable, and two schedule elements whose payment rows go into
            ' separate grids.
            If xmlDoc.SelectSingleNode("//" & strFormName & "PartB-ATI", nsmgr).HasChildNodes Then
                For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "PartB-ATI", nsmgr).ChildNodes.Count - 1
                    oNode = xmlDoc.SelectSingleNode("//" & strFormName & "PartB-ATI", nsmgr).ChildNodes(i)
                    If oNode IsNot Nothing Then
                        strElemName = oNode.Name.Replace(strFormName, "")
                        Select Case strElemName

                            ' The income heads are matched by name into the ITR-U boxes, with
                            ' Total going to the heads total box.
                            Case "HeadOfInc"
                                If oNode.HasChildNodes Then
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                            Case "Salaries" : txtITRUSal.Text = oNode.ChildNodes(j).InnerText
                                            Case "IncomeFromHP" : txtITRUHP.Text = oNode.ChildNodes(j).InnerText
                                            Case "IncomeFromBP" : txtITRUBP.Text = oNode.ChildNodes(j).InnerText
                                            Case "IncomeFromCG" : txtITRUCG.Text = oNode.ChildNodes(j).InnerText
                                            Case "IncomeFromOS" : txtITRUOS.Text = oNode.ChildNodes(j).InnerText
                                            Case "Total" : txtITRUTotHead.Text = oNode.ChildNodes(j).InnerText
                                        End Select
                                    Next
                                End If
                            ' These part B figures are copied as the file states them; the net
                            ' payable and aggregate liability boxes are not recomputed from the
                            ' others here.
                            Case "LatestTotInc" : txtITRUtotInconLastValidRet.Text = oNode.InnerText
                            Case "UpdatedTotInc" : txtITRUTotIncPartBTI.Text = oNode.InnerText
                            Case "AmtPayable" : txtITRUAmtPayable.Text = oNode.InnerText
                            Case "AmtRefundable" : txtITRUAmtRefundable.Text = oNode.InnerText
                            Case "LastAmtPayable" : txtITRUAmtPayableonLastValidRet.Text = oNode.InnerText
                            Case "Refund" : txtITRURefundClaimed.Text = oNode.InnerText
                            Case "TotRefund" : txtITRURefundIssue.Text = oNode.InnerText
                            Case "FeeIncUS234F" : txtITRU234F.Text = oNode.InnerText
                            Case "RegAssessementTAX" : txtITRURegularSA.Text = oNode.InnerText
                            Case "AggrLiabilityRefund" : txtITRUAggTaxLiaRefundIssue.Text = oNode.InnerText
                            Case "AggrLiabilityNoRefund" : txtITRUAggTaxLiaRefundNotIssue.Text = oNode.InnerText
                            Case "AddtnlIncTax" : txtITRUAddiTaxLia.Text = oNode.InnerText
                            Case "NetPayable" : txtITRUNetAmtPayable.Text = oNode.InnerText
                            Case "TaxUS140B" : txtITRUTax140B.Text = oNode.InnerText
                            Case "TaxDue10_11" : txtITRUTaxDue.Text = oNode.InnerText
                            ' ScheduleIT1 is looked up again from the document root rather than
                            ' through the current node, and oNode is reused for its children; the
                            ' outer loop reassigns oNode on its next pass, so the reuse does not
                            ' affect which child it reads next.
                            Case "ScheduleIT1"
                                If xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleIT1", nsmgr).HasChildNodes Then
                                    ' intTotal counts payment rows written and advances on Amt, so
                                    ' a payment's BSRCode, DateDep and SrlNoOfChaln must come
                                    ' before its Amt to share a row. For example two payments each
                                    ' closed by Amt fill rows 0 and 1.
                                    Dim intTotal As Int16 = 0
                                    For j = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleIT1", nsmgr).ChildNodes.Count - 1
                                        oNode = xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleIT1", nsmgr).ChildNodes(j)
                                        strElemName = oNode.Name.Replace(strFormName, "")
                                        Select Case strElemName
                                            Case "TaxPayment1"
                                                If oNode.HasChildNodes Then
                                                    For k = 0 To oNode.ChildNodes.Count - 1
                                                        ' Growth is keyed on k, the payment's position,
                                                        ' while writes use intTotal; the two agree when each
                                                        ' child is one payment ending in Amt.
                                                        If k >= sprITRUTxPayment_Sheet1.RowCount - 1 Then sprITRUTxPayment_Sheet1.RowCount += 1
                                                        Dim node As XmlNode = oNode.ChildNodes.Item(k)
                                                        For l = 0 To node.ChildNodes.Count - 1
                                                            Select Case node.ChildNodes.Item(l).Name.Replace(strFormName, "")
                                                                Case "BSRCode"
                                                                    If Not IsNothing(node.ChildNodes(l).InnerText) Then

                                                                        sprITRUTxPayment_Sheet1.Cells(intTotal, 0).Text = node.ChildNodes(l).InnerText
                                                                    End If
                                                                ' The deposit date goes through CDate and is shown
                                                                ' as day/month/year, so an empty DateDep stops the
                                                                ' import here.
                                                                Case "DateDep" : sprITRUTxPayment_Sheet1.Cells(intTotal, 1).Text = Format(CDate(node.ChildNodes(l).InnerText), "dd/MM/yyyy")
                                                                Case "SrlNoOfChaln" : sprITRUTxPayment_Sheet1.Cells(intTotal, 2).Value = node.ChildNodes(l).InnerText
                                                                Case "Amt"
                                                                    sprITRUTxPayment_Sheet1.Cells(intTotal, 3).Value = node.ChildNodes(l).InnerText
                                                                    intTotal += 1
                                                            End Select
                                                        Next
                                                    Next
                                                End If
                                        End Select
                                    Next
                                End If
                                ' The tax payment grid's change handler is called with Nothing
                                ' arguments after ScheduleIT1 is handled.
                                sprITRUTxPayment_Change(Nothing, Nothing)
                            ' ScheduleIT2 mirrors ScheduleIT1 into the second tax payment grid,
                            ' with its own intTotal starting at 0 and the same rule that Amt
                            ' closes a row.
                            Case "ScheduleIT2"
                                If xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleIT2", nsmgr).HasChildNodes Then
                                    Dim intTotal As Int16 = 0
                                    For j = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleIT2", nsmgr).ChildNodes.Count - 1
                                        oNode = xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleIT2", nsmgr).ChildNodes(j)
                                        strElemName = oNode.Name.Replace(strFormName, "")
                                        Select Case strElemName
                                            Case "TaxPayment2"
                                                If oNode.HasChildNodes Then

                                                    For k = 0 To oNode.ChildNodes.Count - 1
                                                        If k >= sprITRUTxPayment2_Sheet1.RowCount - 1 Then sprITRUTxPayment2_Sheet1.RowCount += 1
                                                        Dim node As XmlNode = oNode.ChildNodes.Item(k)
                                                        For l = 0 To node.ChildNodes.Count - 1

                                                            Select Case node.ChildNodes.Item(l).Name.Replace(strFormName, "")

                                                                Case "BSRCode"
                                                                    If Not IsNothing(node.ChildNodes(l).InnerText) Then

                                                                        sprITRUTxPayment2_Sheet1.Cells(intTotal, 0).Text = node.ChildNodes(l).InnerText

                                                                    End If
                                                                Case "DateDep" : sprITRUTxPayment2_Sheet1.Cells(intTotal, 1).Text = Format(CDate(node.ChildNodes(l).InnerText), "dd/MM/yyyy")
                                                                Case "SrlNoOfChaln" : sprITRUTxPayment2_Sheet1.Cells(intTotal, 2).Value = node.ChildNodes(l).InnerText
                                                                Case "Amt" : sprITRUTxPayment2_Sheet1.Cells(intTotal, 3).Value = node.ChildNodes(l).InnerText
                                                                    intTotal += 1
                                                            End Select

                                                        Next
                                                    Next
                                                End If
                                        End Select
                                    Next
                                    sprITRUTxPayment2_Change(Nothing, Nothing)
                                End If
                                ' The second grid's change handler runs after the ScheduleIT2 case
                                ' whether or not that schedule had children.
                                sprITRUTxPayment2_Change(Nothing, Nothing)
                            ' The relief under section 89 for the updated return is copied as
                            ' text.
                            Case "ReleifUS89" : txtITRURelifamt.Text = oNode.InnerText
                        End Select
                    End If
                Next
            End If
            ' From here the schedules are optional: each is looked up once into oNodes and its
            ' block is skipped when the lookup returns Nothing.
            oNodes = xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleDI", nsmgr)
            If Not IsNothing(oNodes) Then
                If xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleDI", nsmgr).HasChildNodes Then 'If the node has any childnodes
                    'the node which has repeation
                    'For each repeat getting child node
                    Dim DIRowNo As Int16 = 0
                    ' Schedule DI is read in two passes over parallel lists. This first pass
                    ' writes each system-calculated section on its own row, with the label in
                    ' column 0 and the amount in column 1; InvstDpstPymntDtlSysCalc must exist
                    ' once ScheduleDI has children.
                    For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "InvstDpstPymntDtlSysCalc", nsmgr).ChildNodes.Count - 1
                        oNode = xmlDoc.SelectSingleNode("//" & strFormName & "InvstDpstPymntDtlSysCalc", nsmgr).ChildNodes(i)
                        ' The grid grows ahead of DIRowNo for each child, even for a child whose
                        ' name matches no section.
                        If DIRowNo >= sprSchDI_Sheet1.RowCount - 1 Then sprSchDI_Sheet1.RowCount += 1
                        Select Case oNode.Name.Replace(strFormName, "")
                            Case "Section80C"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80C"
                                ' Each section's amount is taken from its first child, the text
                                ' node, so the section element must not be empty.
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80CCC"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80CCC"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80CCDEmployeeOrSE"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80CCDEmployeeOrSE"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80CCD1B"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80CCD1B"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80CCDEmployer"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80CCDEmployer"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80D"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80D"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80DD"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80DD"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80DDB"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80DDB"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80E"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80E"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80EE"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80EE"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80EEA"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80EEA"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80EEB"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80EEB"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80G"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80G"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80GG"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80GG"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80GGA"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80GGA"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80GGC"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80GGC"
                                sprSchDI_Sheet1.Cells(DIRowNo, 1).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                        End Select
                    Next

                    ' The second pass restarts at row 0 and writes the user-entered amounts into
                    ' column 2, relabelling column 0. Rows line up with the first pass only when
                    ' both lists carry the same sections in the same order; with 80C then 80D in
                    ' both, row 0 holds both 80C amounts and row 1 both 80D amounts. This pass
                    ' adds no rows, so it relies on those made by the first.
                    DIRowNo = 0
                    For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "InvstDpstPymntDtlUsr", nsmgr).ChildNodes.Count - 1
                        oNode = xmlDoc.SelectSingleNode("//" & strFormName & "InvstDpstPymntDtlUsr", nsmgr).ChildNodes(i)
                        Select Case oNode.Name.Replace(strFormName, "")
                            Case "Section80C"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80C"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80CCC"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80CCC"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80CCDEmployeeOrSE"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80CCDEmployeeOrSE"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80CCD1B"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80CCD1B"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80CCDEmployer"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80CCDEmployer"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80D"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80D"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80DD"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80DD"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80DDB"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80DDB"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80E"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80E"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80EE"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80EE"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80EEA"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80EEA"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80EEB"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80EEB"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80G"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80G"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80GG"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80GG"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80GGA"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80GGA"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                            Case "Section80GGC"
                                sprSchDI_Sheet1.Cells(DIRowNo, 0).Text = "80GGC"
                                sprSchDI_Sheet1.Cells(DIRowNo, 2).Text = oNode.ChildNodes(0).InnerText
                                DIRowNo = DIRowNo + 1
                        End Select
                    Next
                End If
            End If
            ' sprSchDI_Change is called with Nothing arguments whether or not ScheduleDI was
            ' present.
            sprSchDI_Change(Nothing, Nothing)
            oNodes = xmlDoc.SelectSingleNode("//" & strFormName & "Schedule80G", nsmgr)
            If Not IsNothing(oNodes) Then
                If xmlDoc.SelectSingleNode("//" & strFormName & "Schedule80G", nsmgr).HasChildNodes Then      ' If node has child nodes
                    ' Each Schedule80G child is either one of the four donation groups, filling
                    ' its own grid and total boxes, or one of the overall totals.
                    For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "Schedule80G", nsmgr).ChildNodes.Count - 1              ' Commulative node get specific child node then elements in child nodes block
                        oNode = xmlDoc.SelectSingleNode("//" & strFormName & "Schedule80G", nsmgr).ChildNodes(i)
                        If oNode IsNot Nothing Then
                            strElemName = oNode.Name.Replace(strFormName, "")
                            Select Case strElemName
                                Case "Don100Percent"
                                    If oNode.HasChildNodes Then
                                        For j = 0 To oNode.ChildNodes.Count - 1
                                            ' j, the child's position under Don100Percent, is the
                                            ' row index, so a donee row sits at the same position
                                            ' as its element; total elements also take a position
                                            ' and can add a blank row.
                                            If j >= spr80GA_Sheet1.RowCount - 1 Then spr80GA_Sheet1.RowCount += 1
                                            Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                                Case "DoneeWithPan"
                                                    If oNode.ChildNodes(j).HasChildNodes Then
                                                        For k = 0 To oNode.ChildNodes(j).ChildNodes.Count - 1
                                                            If oNode.ChildNodes(j).ChildNodes.Item(k) IsNot Nothing Then
                                                                ' Each donee field is converted to XmlElement, so a
                                                                ' comment or text child inside DoneeWithPan fails
                                                                ' the conversion.
                                                                Dim doneeNode As XmlElement = CType(oNode.ChildNodes(j).ChildNodes.Item(k), XmlElement)
                                                                If Not doneeNode Is Nothing Then
                                                                    Select Case doneeNode.Name.Replace(strFormName, "")
                                                                        Case "DoneeWithPanName"
                                                                            ' Columns run name 0, address parts 1 to 4, PAN 5,
                                                                            ' cash amount 6, other-mode amount 7, total 8 and
                                                                            ' eligible amount 9; the same layout is used in the
                                                                            ' other three 80G grids.
                                                                            spr80GA_Sheet1.Cells(j, 0).Text = doneeNode.InnerText
                                                                        Case "DoneePAN"
                                                                            spr80GA_Sheet1.Cells(j, 5).Text = doneeNode.InnerText

                                                                        Case "AddressDetail"
                                                                            ' Address parts are read by position: the first two
                                                                            ' children go to columns 1 and 2, the third is a
                                                                            ' state code passed through DecodeState for column
                                                                            ' 3, and the fourth goes to column 4; an address
                                                                            ' with fewer than four children fails on the missing
                                                                            ' one.
                                                                            spr80GA_Sheet1.Cells(j, 1).Text = doneeNode.ChildNodes(0).InnerText
                                                                            spr80GA_Sheet1.Cells(j, 2).Text = doneeNode.ChildNodes(1).InnerText
                                                                            spr80GA_Sheet1.Cells(j, 3).Text = DecodeState(doneeNode.ChildNodes(2).InnerText)
                                                                            spr80GA_Sheet1.Cells(j, 4).Text = doneeNode.ChildNodes(3).InnerText
                                                                        Case "DonationAmtCash"
                                                                            spr80GA_Sheet1.Cells(j, 6).Text = doneeNode.InnerText

                                                                        Case "DonationAmtOtherMode"
                                                                            spr80GA_Sheet1.Cells(j, 7).Text = doneeNode.InnerText

                                                                        Case "DonationAmt"
                                                                            spr80GA_Sheet1.Cells(j, 8).Text = doneeNode.InnerText

                                                                        Case "EligibleDonationAmt"
                                                                            spr80GA_Sheet1.Cells(j, 9).Text = doneeNode.InnerText
                                                                    End Select
                                                                End If
                                                            End If
                                                        Next
                                                    End If
                                                ' The group totals come from the file as written and
                                                ' go to the A-series boxes.
                                                Case "TotDon100PercentCash" : txtCashDonationA.Text = oNode.ChildNodes(j).InnerText
                                                Case "TotDon100PercentOtherMode" : txtOthDonationA.Text = oNode.ChildNodes(j).InnerText
                                                Case "TotEligibleDon100Percent" : txtELgAmtDonationA.Text = oNode.ChildNodes(j).InnerText
                                                Case "TotDon100Percent" : txtAmtDonationA.Text = oNode.ChildNodes(j).InnerText
                                            End Select
                                        Next
                                    End If
                                ' The 50 percent group without approval uses spr80GB with the same
                                ' column layout and position-as-row rule, and fills the B-series
                                ' total boxes.
                                Case "Don50PercentNoApprReqd"
                                    If oNode.HasChildNodes Then
                                        For j = 0 To oNode.ChildNodes.Count - 1
                                            If j >= spr80GB_Sheet1.RowCount - 1 Then spr80GB_Sheet1.RowCount += 1
                                            Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                                Case "DoneeWithPan"
                                                    If oNode.ChildNodes(j).HasChildNodes Then
                                                        For k = 0 To oNode.ChildNodes(j).ChildNodes.Count - 1
                                                            If oNode.ChildNodes(j).ChildNodes.Item(k) IsNot Nothing Then
                                                                Dim doneeNode As XmlElement = CType(oNode.ChildNodes(j).ChildNodes.Item(k), XmlElement)
                                                                If Not doneeNode Is Nothing Then
                                                                    Select Case doneeNode.Name.Replace(strFormName, "")
                                                                        Case "DoneeWithPanName"
                                                                            spr80GB_Sheet1.Cells(j, 0).Text = doneeNode.InnerText
                                                                        Case "DoneePAN" : spr80GB_Sheet1.Cells(j, 5).Text = doneeNode.InnerText

                                                                        Case "AddressDetail"
                                                                            spr80GB_Sheet1.Cells(j, 1).Text = doneeNode.ChildNodes(0).InnerText
                                                                            spr80GB_Sheet1.Cells(j, 2).Text = doneeNode.ChildNodes(1).InnerText
                                                                            spr80GB_Sheet1.Cells(j, 3).Text = DecodeState(doneeNode.ChildNodes(2).InnerText)
                                                                            spr80GB_Sheet1.Cells(j, 4).Text = doneeNode.ChildNodes(3).InnerText

                                                                        Case "DonationAmtCash"
                                                                            spr80GB_Sheet1.Cells(j, 6).Text = doneeNode.InnerText

                                                                        Case "DonationAmtOtherMode"
                                                                            spr80GB_Sheet1.Cells(j, 7).Text = doneeNode.InnerText

                                                                        Case "DonationAmt"
                                                                            spr80GB_Sheet1.Cells(j, 8).Text = doneeNode.InnerText

                                                                        Case "EligibleDonationAmt"
                                                                            spr80GB_Sheet1.Cells(j, 9).Text = doneeNode.InnerText
                                                                    End Select
                                                                End If
                                                            End If
                                                        Next
                                                    End If
                                                Case "TotDon50PercentNoApprReqdCash" : txtCashDonationB.Text = oNode.ChildNodes(j).InnerText
                                                Case "TotDon50PercentNoApprReqdOtherMode" : txtOthDonationB.Text = oNode.ChildNodes(j).InnerText
                                                Case "TotEligibleDon50Percent" : txtELgAmtDonationB.Text = oNode.ChildNodes(j).InnerText
                                                Case "TotDon50PercentNoApprReqd" : txtAmtDonationB.Text = oNode.ChildNodes(j).InnerText

                                            End Select
                                        Next
                                    End If
                                ' The 100 percent group that needs approval fills spr80GC and the
                                ' C-series boxes in the same way.
                                Case "Don100PercentApprReqd"

                                    If oNode.HasChildNodes Then
                                        For j = 0 To oNode.ChildNodes.Count - 1
                                            If j >= spr80GC_Sheet1.RowCount - 1 Then spr80GC_Sheet1.RowCount += 1
                                            Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                                Case "DoneeWithPan"
                                                    If oNode.ChildNodes(j).HasChildNodes Then
                                                        For k = 0 To oNode.ChildNodes(j).ChildNodes.Count - 1
                                                            If oNode.ChildNodes(j).ChildNodes.Item(k) IsNot Nothing Then
                                                                Dim doneeNode As XmlElement = CType(oNode.ChildNodes(j).ChildNodes.Item(k), XmlElement)
                                                                If Not doneeNode Is Nothing Then
                                                                    Select Case doneeNode.Name.Replace(strFormName, "")
                                                                        Case "DoneeWithPanName" : spr80GC_Sheet1.Cells(j, 0).Text = doneeNode.InnerText
                                                                        Case "DoneePAN" : spr80GC_Sheet1.Cells(j, 5).Text = doneeNode.InnerText
                                                                        Case "AddressDetail"
                                                                            spr80GC_Sheet1.Cells(j, 1).Text = doneeNode.ChildNodes(0).InnerText
                                                                            spr80GC_Sheet1.Cells(j, 2).Text = doneeNode.ChildNodes(1).InnerText
                                                                            spr80GC_Sheet1.Cells(j, 3).Text = DecodeState(doneeNode.ChildNodes(2).InnerText)
                                                                            spr80GC_Sheet1.Cells(j, 4).Text = doneeNode.ChildNodes(3).InnerText

                                                                        Case "DonationAmtCash" : spr80GC_Sheet1.Cells(j, 6).Text = doneeNode.InnerText
                                                                        Case "DonationAmtOtherMode" : spr80GC_Sheet1.Cells(j, 7).Text = doneeNode.InnerText
                                                                        Case "DonationAmt" : spr80GC_Sheet1.Cells(j, 8).Text = doneeNode.InnerText
                                                                        Case "EligibleDonationAmt" : spr80GC_Sheet1.Cells(j, 9).Text = doneeNode.InnerText
                                                                    End Select
                                                                End If
                                                            End If
                                                        Next
                                                    End If
                                                Case "TotDon100PercentApprReqdCash" : txtCashDonationC.Text = oNode.ChildNodes(j).InnerText
                                                Case "TotDon100PercentApprReqdOtherMode" : txtOthDonationC.Text = oNode.ChildNodes(j).InnerText
                                                Case "TotEligibleDon100PercentApprReqd" : txtELgAmtDonationC.Text = oNode.ChildNodes(j).InnerText
                                                Case "TotDon100PercentApprReqd" : txtAmtDonationC.Text = oNode.ChildNodes(j).InnerText
                                            End Select
                                        Next
                                    End If
                                ' The 50 percent group that needs approval fills spr80GD and the
                                ' D-series boxes in the same way.
                                Case "Don50PercentApprReqd"
                                    If oNode.HasChildNodes Then
                                        For j = 0 To oNode.ChildNodes.Count - 1
                                            If j >= spr80GD_Sheet1.RowCount - 1 Then spr80GD_Sheet1.RowCount += 1
                                            Select Case oNode.ChildNodes(j).Name.Replace(strFormName, "")
                                                Case "DoneeWithPan"
                                                    If oNode.ChildNodes(j).HasChildNodes Then
                                                        For k = 0 To oNode.ChildNodes(j).ChildNodes.Count - 1
                                                            If oNode.ChildNodes(j).ChildNodes.Item(k) IsNot Nothing Then
                                                                Dim doneeNode As XmlElement = CType(oNode.ChildNodes(j).ChildNodes.Item(k), XmlElement)
                                                                If Not doneeNode Is Nothing Then
                                                                    Select Case doneeNode.Name.Replace(strFormName, "")
                                                                        Case "DoneeWithPanName" : spr80GD_Sheet1.Cells(j, 0).Text = doneeNode.InnerText
                                                                        Case "DoneePAN" : spr80GD_Sheet1.Cells(j, 5).Text = doneeNode.InnerText
                                                                        Case "AddressDetail"
                                                                            spr80GD_Sheet1.Cells(j, 1).Text = doneeNode.ChildNodes(0).InnerText
                                                                            spr80GD_Sheet1.Cells(j, 2).Text = doneeNode.ChildNodes(1).InnerText
                                                                            spr80GD_Sheet1.Cells(j, 3).Text = DecodeState(doneeNode.ChildNodes(2).InnerText)
                                                                            spr80GD_Sheet1.Cells(j, 4).Text = doneeNode.ChildNodes(3).InnerText

                                                                        Case "DonationAmtCash" : spr80GD_Sheet1.Cells(j, 6).Text = doneeNode.InnerText
                                                                        Case "DonationAmtOtherMode" : spr80GD_Sheet1.Cells(j, 7).Text = doneeNode.InnerText
                                                                        Case "DonationAmt" : spr80GD_Sheet1.Cells(j, 8).Text = doneeNode.InnerText
                                                                        Case "EligibleDonationAmt" : spr80GD_Sheet1.Cells(j, 9).Text = doneeNode.InnerText

                                                                    End Select
                                                                End If
                                                            End If
                                                        Next
                                                    End If
                                                Case "TotDon50PercentApprReqdCash" : txtCashDonationd.Text = oNode.ChildNodes(j).InnerText
                                                Case "TotDon50PercentApprReqdOtherMode" : txtOthDonationD.Text = oNode.ChildNodes(j).InnerText
                                                Case "TotEligibleDon50PercentApprReqd" : txtELgAmtDonationD.Text = oNode.ChildNodes(j).InnerText
                                                Case "TotDon50PercentApprReqd" : txtAmtDonationD.Text = oNode.ChildNodes(j).InnerText

                                            End Select
                                        Next
                                    End If
                                ' Overall 80G totals sit directly under Schedule80G and go to
                                ' their own boxes.
                                Case "TotalDonationsUs80GCash" : txtTotalCashDonat80G.Text = oNode.InnerText
                                Case "TotalDonationsUs80GOtherMode" : txtTotalOthDonat80G.Text = oNode.InnerText


                                Case "TotalEligibleDonationsUs80G" : txtTotEligibleDonat80G.Text = oNode.InnerText
                                Case "TotalDonationsUs80G" : txtTotalDonat80G.Text = oNode.InnerText

                            End Select
                        End If
                    Next
                End If
            End If
            ' For Schedule 80GGA, only the first DonationDtlsSciRsrchRuralDev in the file is read,
            ' since SelectSingleNode returns the first match; its field children are written
            ' across one grid row at a time.
            oNodes = xmlDoc.SelectSingleNode("//" & strFormName & "Schedule80GGA", nsmgr)
            If Not IsNothing(oNodes) Then
                If xmlDoc.SelectSingleNode("//" & strFormName & "Schedule80GGA", nsmgr).HasChildNodes Then        ' ITR 1             '********************80GGA
                    ' j is reset and used as the 80GGA row counter; it advances only on
                    ' EligibleDonationAmt, so each donee's fields must end with that element, and
                    ' any fields after it start the next row. For instance a clause, name,
                    ' address, PAN, three amounts and an eligible amount, repeated twice, would
                    ' fill rows 0 and 1.
                    j = 0
                    For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "DonationDtlsSciRsrchRuralDev", nsmgr).ChildNodes.Count - 1
                        oNode = xmlDoc.SelectSingleNode("//" & strFormName & "DonationDtlsSciRsrchRuralDev", nsmgr).ChildNodes(i)
                        If j >= spr80GGA_Sheet1.RowCount - 1 Then spr80GGA_Sheet1.RowCount += 1
                        Select Case oNode.Name.Replace(strFormName, "")
                            ' Each field's value is read from its first child node; the address is
                            ' split by position into columns 2 to 5 with the state code decoded
                            ' for column 4.
                            Case "RelevantClauseUndrDedClaimed" : spr80GGA_Sheet1.Cells(j, 0).Value = oNode.ChildNodes(0).InnerText
                            Case "NameOfDonee" : spr80GGA_Sheet1.Cells(j, 1).Text = oNode.ChildNodes(0).InnerText
                            Case "AddressDetail"
                                spr80GGA_Sheet1.Cells(j, 2).Text = oNode.ChildNodes(0).InnerText
                                spr80GGA_Sheet1.Cells(j, 3).Text = oNode.ChildNodes(1).InnerText
                                spr80GGA_Sheet1.Cells(j, 4).Text = DecodeState(oNode.ChildNodes(2).InnerText)
                                spr80GGA_Sheet1.Cells(j, 5).Text = oNode.ChildNodes(3).InnerText

                            Case "DoneePAN" : spr80GGA_Sheet1.Cells(j, 6).Text = oNode.ChildNodes(0).InnerText
                            Case "DonationAmtCash" : spr80GGA_Sheet1.Cells(j, 7).Text = oNode.ChildNodes(0).InnerText
                            Case "DonationAmtOtherMode" : spr80GGA_Sheet1.Cells(j, 8).Text = oNode.ChildNodes(0).InnerText
                            Case "DonationAmt" : spr80GGA_Sheet1.Cells(j, 9).Text = oNode.ChildNodes(0).InnerText
                            Case "EligibleDonationAmt" : spr80GGA_Sheet1.Cells(j, 10).Text = oNode.ChildNodes(0).InnerText
                                j += 1
                        End Select
                    Next
                    ' spr80GGA_Change is called only when the schedule was present and had
                    ' children.
                    spr80GGA_Change(Nothing, Nothing)
                End If
            End If

            ' TDS on salary rows are indexed by i, the child's position, so a TDSonSalary element
            ' at position 2 fills row 2; the TotalTDSonSalaries element takes a position but
            ' writes no row.
            oNodes = xmlDoc.SelectSingleNode("//" & strFormName & "TDSonSalaries", nsmgr)
            If Not IsNothing(oNodes) Then
                If xmlDoc.SelectSingleNode("//" & strFormName & "TDSonSalaries", nsmgr).HasChildNodes Then        ' ITR 1             '********************TDSonSalaries
                    For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "TDSonSalaries", nsmgr).ChildNodes.Count - 1
                        oNode = xmlDoc.SelectSingleNode("//" & strFormName & "TDSonSalaries", nsmgr).ChildNodes(i)
                        strElemName = oNode.Name.Replace(strFormName, "")
                        Select Case strElemName
                            Case "TDSonSalary"
                                If i >= sprTDS16AB_Sheet1.RowCount - 1 Then sprTDS16AB_Sheet1.RowCount += 1
                                If oNode.HasChildNodes Then
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        Dim node As XmlNode = oNode.ChildNodes.Item(j)
                                        Select Case node.Name.Replace(strFormName, "")
                                            Case "EmployerOrDeductorOrCollectDetl"
                                                ' The deductor details' first two children go to
                                                ' columns 0 and 1 by position, so their order in the
                                                ' file decides which column each lands in.
                                                sprTDS16AB_Sheet1.Cells(i, 0).Value = node.ChildNodes(0).InnerText
                                                sprTDS16AB_Sheet1.Cells(i, 1).Value = node.ChildNodes(1).InnerText

                                            Case "IncChrgSal" : sprTDS16AB_Sheet1.Cells(i, 2).Value = node.InnerText
                                            Case "TotalTDSSal" : sprTDS16AB_Sheet1.Cells(i, 3).Value = node.InnerText
                                        End Select
                                    Next
                                End If
                            Case "TotalTDSonSalaries"
                                txtTotTaxDeductedFrmSal.Text = oNode.InnerText
                        End Select
                    Next
                End If
            End If


            ' TDS other than salary follows the same position-as-row rule into sprTDS16A, with the
            ' total going to txtTotAmtClaimed.
            oNodes = xmlDoc.SelectSingleNode("//" & strFormName & "TDSonOthThanSals", nsmgr)
            If Not IsNothing(oNodes) Then
                If xmlDoc.SelectSingleNode("//" & strFormName & "TDSonOthThanSals", nsmgr).HasChildNodes Then      '********************TDSonOthThanSals
                    For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "TDSonOthThanSals", nsmgr).ChildNodes.Count - 1
                        oNode = xmlDoc.SelectSingleNode("//" & strFormName & "TDSonOthThanSals", nsmgr).ChildNodes(i)
                        strElemName = oNode.Name.Replace(strFormName, "")
                        Select Case strElemName
                            Case "TDSonOthThanSal"
                                If i >= sprTDS16A_Sheet1.RowCount - 1 Then sprTDS16A_Sheet1.RowCount += 1
                                If oNode.HasChildNodes Then
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        Dim node As XmlNode = oNode.ChildNodes.Item(j)
                                        Select Case node.Name.Replace(strFormName, "")
                                            Case "EmployerOrDeductorOrCollectDetl"
                                                sprTDS16A_Sheet1.Cells(i, 0).Value = node.ChildNodes(0).InnerText
                                                sprTDS16A_Sheet1.Cells(i, 1).Value = node.ChildNodes(1).InnerText
                                            Case "UniqueTDSCerNo" : sprTDS16A_Sheet1.Cells(i, 2).Value = node.InnerText
                                            Case "AmtForTaxDeduct" : sprTDS16A_Sheet1.Cells(i, 2).Value = node.InnerText
                                            ' The deducted year, total TDS and claimed TDS fill
                                            ' columns 3 to 5 of the row.
                                            Case "DeductedYr" : sprTDS16A_Sheet1.Cells(i, 3).Value = node.InnerText
                                            Case "TotTDSOnAmtPaid" : sprTDS16A_Sheet1.Cells(i, 4).Value = node.InnerText
                                            Case "ClaimOutOfTotTDSOnAmtPaid" : sprTDS16A_Sheet1.Cells(i, 5).Value = node.InnerText
                                        End Select
                                    Next
                                End If
                            Case "TotalTDSonOthThanSals" : txtTotAmtClaimed.Text = oNode.InnerText

                        End Select
                    Next
                End If
            End If
            ' sprTDS16A_Change is called with Nothing arguments whether or not the schedule was
            ' present.
            sprTDS16A_Change(Nothing, Nothing)
            ' Schedule TDS3 rows are again indexed by the child's position, with tenant details
            ' and amounts in columns 0 to 6.
            oNodes = xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleTDS3Dtls", nsmgr)
            If Not IsNothing(oNodes) Then
                If xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleTDS3Dtls", nsmgr).HasChildNodes Then      '********************ScheduleTDS3
                    For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleTDS3Dtls", nsmgr).ChildNodes.Count - 1
                        oNode = xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleTDS3Dtls", nsmgr).ChildNodes(i)
                        strElemName = oNode.Name.Replace(strFormName, "")
                        Select Case strElemName
                            Case "TDS3Details"
                                If i >= sprTDS26QC_Sheet1.RowCount - 1 Then sprTDS26QC_Sheet1.RowCount += 1
                                If oNode.HasChildNodes Then
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        Dim node As XmlNode = oNode.ChildNodes.Item(j)
                                        Select Case node.Name.Replace(strFormName, "")
                                            ' Tenant PAN, Aadhaar and name are read from each
                                            ' element's first child, while the amounts use the
                                            ' element's own InnerText; for an element that holds
                                            ' only text both give the same string.
                                            Case "PANofTenant" : sprTDS26QC_Sheet1.Cells(i, 0).Value = node.ChildNodes(0).InnerText
                                            Case "AadhaarofTenant" : sprTDS26QC_Sheet1.Cells(i, 1).Value = node.ChildNodes(0).InnerText
                                            Case "NameOfTenant" : sprTDS26QC_Sheet1.Cells(i, 2).Value = node.ChildNodes(0).InnerText
                                            Case "GrsRcptToTaxDeduct" : sprTDS26QC_Sheet1.Cells(i, 3).Value = node.InnerText
                                            Case "DeductedYr" : sprTDS26QC_Sheet1.Cells(i, 4).Value = node.InnerText
                                            Case "TDSDeducted" : sprTDS26QC_Sheet1.Cells(i, 5).Value = node.InnerText
                                            Case "TDSClaimed" : sprTDS26QC_Sheet1.Cells(i, 6).Value = node.InnerText
                                        End Select
                                    Next
                                End If
                            Case "TotalTDS3Details" : txtTDS26QC.Text = oNode.InnerText
                        End Select
                    Next
                End If
            End If
            ' sprTDS26QC_Change runs with Nothing arguments regardless of whether the schedule was
            ' found.
            sprTDS26QC_Change(Nothing, Nothing)

            ' Schedule TCS fills sprTCS by child position, with collector details by position in
            ' columns 0 and 1 and the amounts in columns 2 to 5.
            oNodes = xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleTCS", nsmgr)
            If Not IsNothing(oNodes) Then
                If xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleTCS", nsmgr).HasChildNodes Then      '********************ScheduleTCS
                    For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleTCS", nsmgr).ChildNodes.Count - 1
                        oNode = xmlDoc.SelectSingleNode("//" & strFormName & "ScheduleTCS", nsmgr).ChildNodes(i)
                        strElemName = oNode.Name.Replace(strFormName, "")
                        Select Case strElemName
                            Case "TCS"
                                If i >= sprTCS_Sheet1.RowCount - 1 Then sprTCS_Sheet1.RowCount += 1
                                If oNode.HasChildNodes Then
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        Dim node As XmlNode = oNode.ChildNodes.Item(j)
                                        Select Case node.Name.Replace(strFormName, "")
                                            Case "EmployerOrDeductorOrCollectDetl"
                                                sprTCS_Sheet1.Cells(i, 0).Value = node.ChildNodes(0).InnerText
                                                sprTCS_Sheet1.Cells(i, 1).Value = node.ChildNodes(1).InnerText
                                            Case "AmtTaxCollected" : sprTCS_Sheet1.Cells(i, 2).Value = node.InnerText
                                            Case "CollectedYr" : sprTCS_Sheet1.Cells(i, 3).Value = node.InnerText
                                            Case "TotalTCS" : sprTCS_Sheet1.Cells(i, 4).Value = node.InnerText
                                            Case "AmtTCSClaimedThisYear" : sprTCS_Sheet1.Cells(i, 5).Value = node.InnerText
                                        End Select
                                    Next
                                End If
                            Case "TotalSchTCS" : txtTotalTCS.Text = oNode.InnerText
                        End Select
                    Next
                End If
            End If
            ' sprTCS_Change runs with Nothing arguments regardless of whether the schedule was
            ' found.
            sprTCS_Change(Nothing, Nothing)

            ' Tax payments fill sprTxPayment by child position, and TotalTaxPayments goes to
            ' txtTotAdvTxAmt.
            oNodes = xmlDoc.SelectSingleNode("//" & strFormName & "TaxPayments", nsmgr)
            If Not IsNothing(oNodes) Then
                If xmlDoc.SelectSingleNode("//" & strFormName & "TaxPayments", nsmgr).HasChildNodes Then            '********************TxPayment
                    For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "TaxPayments", nsmgr).ChildNodes.Count - 1
                        oNode = xmlDoc.SelectSingleNode("//" & strFormName & "TaxPayments", nsmgr).ChildNodes(i)
                        strElemName = oNode.Name.Replace(strFormName, "")
                        Select Case strElemName
                            Case "TaxPayment"
                                If i >= sprTxPayment_Sheet1.RowCount - 1 Then sprTxPayment_Sheet1.RowCount += 1

                                If oNode.HasChildNodes Then
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        Dim node As XmlNode = oNode.ChildNodes.Item(j)
                                        Select Case node.Name.Replace(strFormName, "")
                                            ' PaymentType, SrlNoOfChaln and Amt use the child's
                                            ' InnerText, while BSRCode and DateDep read the
                                            ' child's first child, so those two must not be empty
                                            ' elements.
                                            Case "PaymentType" : sprTxPayment_Sheet1.Cells(i, 0).Text = oNode.ChildNodes(j).InnerText
                                            Case "BSRCode" : sprTxPayment_Sheet1.Cells(i, 1).Text = oNode.ChildNodes(j).ChildNodes(0).InnerText
                                            Case "DateDep"
                                                ' The deposit date is parsed with CDate and shown as
                                                ' day/month/year.
                                                sprTxPayment_Sheet1.Cells(i, 2).Text = Format(CDate(oNode.ChildNodes(j).ChildNodes(0).InnerText), "dd/MM/yyyy")
                                            Case "SrlNoOfChaln" : sprTxPayment_Sheet1.Cells(i, 3).Value = oNode.ChildNodes(j).InnerText
                                            Case "Amt" : sprTxPayment_Sheet1.Cells(i, 4).Value = oNode.ChildNodes(j).InnerText
                                        End Select
                                    Next
                                End If
                            Case "TotalTaxPayments"
                                txtTotAdvTxAmt.Text = oNode.InnerText
                        End Select
                    Next
                End If
            End If

            ' The verification block is required; the declaration's name, father's name and PAN
            ' are matched by name.
            If xmlDoc.SelectSingleNode("//" & strFormName & "Verification", nsmgr).HasChildNodes Then
                For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "Verification", nsmgr).ChildNodes.Count - 1
                    oNode = xmlDoc.SelectSingleNode("//" & strFormName & "Verification", nsmgr).ChildNodes(i)
                    strElemName = oNode.Name.Replace(strFormName, "")
                    Select Case strElemName
                        Case "Declaration"
                            If oNode.HasChildNodes Then
                                For j = 0 To oNode.ChildNodes.Count - 1
                                    Select Case oNode.ChildNodes.Item(j).Name.Replace(strFormName, "")
                                        Case "AssesseeVerName" : txtFullName.Text = oNode.ChildNodes(j).InnerText
                                        Case "FatherName" : txtFatherName.Text = oNode.ChildNodes(j).InnerText
                                        Case "AssesseeVerPAN" : txtVerificationPAN.Text = oNode.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' Capacity code S selects index 0 and R selects index 1; any other code
                        ' leaves cboCapacity unchanged.
                        Case "Capacity"
                            If oNode.InnerText = "S" Then
                                cboCapacity.SelectedIndex = 0
                            ElseIf oNode.InnerText = "R" Then
                                cboCapacity.SelectedIndex = 1
                            End If

                        Case "Place" : txtFormPlace.Text = oNode.InnerText
                        ' The verification date is recognised but not loaded into any control.
                        Case "Date"
                    End Select
                Next
            End If
            ' The preparer block is optional; its identification number, name and reimbursement
            ' amount are copied as text when present.
            oNodes = xmlDoc.SelectSingleNode("//" & strFormName & "TaxReturnPreparer", nsmgr)
            If Not IsNothing(oNodes) Then
                If xmlDoc.SelectSingleNode("//" & strFormName & "TaxReturnPreparer", nsmgr).HasChildNodes Then             'ITR 1
                    For i = 0 To xmlDoc.SelectSingleNode("//" & strFormName & "TaxReturnPreparer", nsmgr).ChildNodes.Count - 1
                        oNode = xmlDoc.SelectSingleNode("//" & strFormName & "TaxReturnPreparer", nsmgr).ChildNodes(i)
                        strElemName = oNode.Name.Replace(strFormName, "")
                        Select Case strElemName
                            Case "IdentificationNoOfTRP" : txtTRPIDNo.Text = oNode.InnerText
                            Case "NameOfTRP" : txtNameOfTRP.Text = oNode.InnerText
                            Case "ReImbFrmGov" : txtTRPAmount.Text = oNode.InnerText
                        End Select
                    Next
                End If
            End If
            ' Reattaches the handler detached before PersonalInfo was read. If an exception is
            ' raised anywhere above, this line is not reached and the handler stays detached.
            AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        End If
    End Sub


End Class
