' Loads a saved income-tax return XML file into this form, filling its text boxes, combo boxes,
' masked date fields and Spread grids. Each section of the return is located by an XPath query,
' its child elements are walked in document order, and a Select Case on the element's local name
' decides which control receives the text. Code values such as state codes, return types and
' yes/no flags are turned into the texts the form's combos display, and dates are rewritten as
' day/month/year. After the TDS, 26QC, TCS and exempt-income grids are filled, their change
' handlers are called directly so the values that depend on those grids are refreshed. Several
' grids rely on earlier steps in a fixed order: the deduction grid must be built from the claimed
' amounts before the allowed amounts can be matched to its rows.
Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR1
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Reads the file named by FileName and copies each recognised value into a control, section by
  ''' section: personal info, filing status, income and deductions, tax computation, taxes paid,
  ''' refund and bank details, exempt interest, Schedule 80G, TDS and TCS schedules, tax payments,
  ''' verification and the preparer. Values are copied as text without validation. Grids grow as
  ''' rows are written, but existing control contents are only overwritten where the file supplies a
  ''' value, so anything the file lacks keeps its earlier state.
  ''' </summary>
  Private Sub ImportITRReturn(ByVal FileName As String)
    ' Row cursor for the additional-bank-account grid. As a local Int16 it starts at 0 and is
    ' advanced once per AddtnlBankDetails element, so several such elements fill consecutive rows.
    Dim k As Int16
    ' With this in force, a runtime error in any statement does not end the import; execution
    ' carries on with the following statement. A section missing from the file, a bad date or an
    ' absent child node therefore skips that step instead of aborting, and the remaining sections
    ' are still read.
    On Error Resume Next
    Dim XMlFile As New XmlDocument
    ' If the file cannot be read or parsed, the error is passed over here and the document stays
    ' empty, which the DocumentElement check below then reports to the user.
    XMlFile.Load(FileName)

    Dim ITR As String
    ' Prefix used in every XPath query below and also stripped from element names before they are
    ' compared. It must match the prefix registered with the namespace manager.
    ITR = "ITRForm:"
    ' XPath queries can only resolve a prefixed name through a namespace manager, so both prefixes
    ' are registered here. The second one is used only for the exempt-interest lookup further
    ' down.
    Dim nsmgr As New XmlNamespaceManager(XMlFile.NameTable)
    nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")
    nsmgr.AddNamespace("ITR1FORM", "http://incometaxindiaefiling.gov.in/ITR1")
    ' An empty document means Load failed or the file had no root, so nothing is imported and the
    ' form is left as it was.
    If XMlFile.DocumentElement Is Nothing Then
      MsgBox("Blank or Invalid XML file, could not load the file", MsgBoxStyle.Information)
      Exit Sub
    End If
    Dim childnode As XmlElement
    Dim i As Integer, j As Integer
    Dim SectionName As String
    Dim SN As Integer

    ' "//" finds the first PersonalInfo element anywhere in the document. The same query is
    ' evaluated again for the count and for every child, so the loop always reads the same node.
    If XMlFile.SelectSingleNode("//" & ITR & "PersonalInfo", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "PersonalInfo", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "PersonalInfo", nsmgr).ChildNodes.Item(i)
        If Not childnode Is Nothing Then
          ' Removes the prefix so cases can use the local name: "ITRForm:PAN" becomes "PAN". A
          ' name written without that prefix passes through unchanged and matches the same way.
          SectionName = childnode.Name.Replace(ITR, "")
          Select Case SectionName
            Case "AssesseeName"
              If childnode.HasChildNodes Then
                For j = 0 To childnode.ChildNodes.Count - 1
                  ' Name parts are matched by element name, not by position, so their order inside
                  ' AssesseeName does not matter and an unknown part is ignored.
                  Select Case childnode.ChildNodes.Item(j).Name.Replace(ITR, "")
                    Case "FirstName"
                      txtFirstName.Text = childnode.ChildNodes.Item(j).InnerText
                    Case "MiddleName"
                      txtMiddleName.Text = childnode.ChildNodes.Item(j).InnerText
                    Case "SurNameOrOrgName"
                      txtLastName.Text = childnode.ChildNodes.Item(j).InnerText
                  End Select
                Next
              End If
            Case "PAN"
              txtPAN.Text = childnode.InnerText
            Case "Address"

              If childnode.HasChildNodes Then
                For j = 0 To childnode.ChildNodes.Count - 1
                  ' Each address part is matched by name and sent to its own text box; only the
                  ' state code is translated before display.
                  If Not childnode.ChildNodes.Item(j) Is Nothing Then
                    Select Case childnode.ChildNodes.Item(j).Name.Replace(ITR, "")
                      Case "ResidenceNo"
                        txtAddress1.Text = childnode.ChildNodes.Item(j).InnerText
                      Case "ResidenceName"
                        txtAddress2.Text = childnode.ChildNodes.Item(j).InnerText
                      Case "RoadOrStreet"
                        txtAddress3.Text = childnode.ChildNodes.Item(j).InnerText
                      Case "LocalityOrArea"
                        txtAddress4.Text = childnode.ChildNodes.Item(j).InnerText
                      Case "CityOrTownOrDistrict"
                        txtCity.Text = childnode.ChildNodes.Item(j).InnerText
                      Case "StateCode"
                        ' The file holds a state code, while the combo shows state text;
                        ' DecodeState maps the code to the text that is assigned to the combo.
                        cboState.Text = DecodeState(childnode.ChildNodes.Item(j).InnerText)
                      Case "PinCode"
                        txtPIN.Text = childnode.ChildNodes.Item(j).InnerText
                      Case "MobileNo"
                        txtMobileNo1.Text = childnode.ChildNodes.Item(j).InnerText
                      Case "EmailAddress"
                        txtEmail.Text = childnode.ChildNodes.Item(j).InnerText
                    End Select
                  End If
                Next
              End If

            Case "DOB"
              ' CDate parses the stored date and Format rewrites it for the mask, e.g.
              ' "1985-07-09" becomes "09/07/1985". A value CDate cannot parse raises an error that
              ' is passed over, leaving the field unchanged.
              mskDOB.Text = Format(CDate(childnode.InnerText), "dd/MM/yyyy")
            Case "EmployerCategory"
              ' GOV and OTH are expanded into the combo's wording; PSU and NA are shown as stored.
              ' Any other code leaves the combo as it was.
              Select Case childnode.InnerText
                Case "GOV"
                  cboEmployerCategory.Text = "Government"
                Case "OTH"
                  cboEmployerCategory.Text = "Others"
                Case "PSU", "NA"
                  cboEmployerCategory.Text = childnode.InnerText
              End Select
            Case "AadhaarCardNo"
              txtAadharNo.Text = childnode.InnerText
            Case "AadhaarEnrolmentId"
              txtAadharId.Text = childnode.InnerText
          End Select
        End If
      Next
    End If

    ' Filing-status values are placed in the same way as personal info: each child is matched by
    ' its local name.
    If XMlFile.SelectSingleNode("//" & ITR & "FilingStatus", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "FilingStatus", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "FilingStatus", nsmgr).ChildNodes(i)
        If Not childnode Is Nothing Then
          SectionName = childnode.Name.Replace(ITR, "")
          Select Case SectionName
            Case "ReturnFileSec"
              ' Selects the first combo item whose first two characters equal the stored code; for
              ' a code "12" an item beginning "12" is chosen. If no item matches, the selection is
              ' not changed.
              For SN = 0 To cboReturnCode.Items.Count - 1
                If childnode.InnerText = cboReturnCode.Items.Item(SN).ToString.Substring(0, 2) Then
                  cboReturnCode.SelectedIndex = SN
                  Exit For
                End If
              Next
            ' AckNoOriginalReturn and ReceiptNo both write this text box, as do the two
            ' return-date elements below, so whichever comes later in the file decides the shown
            ' value.
            Case "AckNoOriginalReturn"
              txtAcknowNo.Text = childnode.InnerText
            Case "NoticeNo"
              txtNoticeNumber.Text = childnode.InnerText
            Case "DefRetOrigRetFiledDate"
              txtRetDate.Text = Format(CDate(childnode.InnerText), "dd/MM/yyyy")
            Case "ReturnType"
              ' The handler is detached while the text is set so that selecting the return type
              ' here does not run cboReturnType_SelectedIndexChanged. It is attached again right
              ' after the Select, which runs even when no code matched.
              RemoveHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
              Select Case childnode.InnerText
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
              txtAcknowNo.Text = childnode.InnerText
            Case "OrigRetFiledDate"
              txtRetDate.Text = Format(CDate(childnode.InnerText), "dd/MM/yyyy")
            Case "PortugeseCC5A"
              ' "Y" shows Yes; "N" shows No and also clears the spouse PAN. A PANOfSpouse element
              ' that comes after this one in the file sets the PAN again, but one that comes
              ' before it is cleared.
              If childnode.InnerText = "Y" Then
                cboPCivilCode.Text = "Yes"
              ElseIf childnode.InnerText = "N" Then
                cboPCivilCode.Text = "No"
                mskSpousePAN.Text = ""
              End If
            Case "PANOfSpouse"
              mskSpousePAN.Text = childnode.InnerText
            Case "NoticeDateUnderSec"
              mskNoticeDate.Text = Format(CDate(childnode.InnerText), "dd/MM/yyyy")
          End Select
        End If
      Next
    End If

    ' Income and deduction values. The claimed Chapter VI-A amounts build the deduction grid, and
    ' the allowed amounts that follow are written into rows of that same grid, so the order in
    ' which the two groups appear in the file matters.
    If XMlFile.SelectSingleNode("//" & ITR & "ITR1_IncomeDeductions", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "ITR1_IncomeDeductions", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "ITR1_IncomeDeductions", nsmgr).ChildNodes(i)
        If Not childnode Is Nothing Then
          SectionName = childnode.Name.Replace(ITR, "")
          Select Case SectionName
            Case "Salary"
              txtSal.Text = childnode.InnerText
            Case "AlwnsNotExempt"
              txtSalAllow.Text = childnode.InnerText
            Case "PerquisitesValue"
              txtSalPer.Text = childnode.InnerText
            Case "ProfitsInSalary"
              txtSalLieu.Text = childnode.InnerText
            Case "DeductionUs16"
              txtSalDed.Text = childnode.InnerText
            Case "IncomeFromSal"
              txtSalIncome.Text = childnode.InnerText
            Case "TypeOfHP"
              ' The stored house-property type code is shown as a Yes/No answer: "S" shows No, "L"
              ' shows Yes, and any other value clears the combo.
              If childnode.InnerText = "S" Then
                cboHPType.Text = "No"
              ElseIf childnode.InnerText = "L" Then
                cboHPType.Text = "Yes"
              Else
                cboHPType.Text = ""
              End If
            Case "GrossRentReceived"
              txtHPRent.Text = childnode.InnerText
            Case "TaxPaidlocalAuth"
              txtHPMuncipal.Text = childnode.InnerText
            Case "AnnualValue"
              txtHPAnnu.Text = childnode.InnerText
            Case "StandardDeduction"
              txtHP30.Text = childnode.InnerText
            Case "InterestPayable"
              txtHpInterest.Text = childnode.InnerText
            Case "TotalIncomeOfHP"
              txtHouseIncome.Text = childnode.InnerText
            Case "IncomeOthSrc"
              txtOtherIncome.Text = childnode.InnerText
            Case "GrossTotIncome"
              txtGrossTotalIncome.Text = childnode.InnerText
            Case "TotalIncome"
              txtTotalIncome.Text = childnode.InnerText
            Case "UsrDeductUndChapVIA"
              ' Next free row of the deduction grid. It advances only when a section amount is
              ' written, not when a user-type element is handled.
              Dim ctr As Int16
              ctr = 0
              If childnode.HasChildNodes Then
                For j = 0 To childnode.ChildNodes.Count - 1
                  ' Keeps at least one spare row after the cursor; for example, with RowCount 5
                  ' and ctr 4 the test 4 >= 4 grows the grid to 6 rows before anything is written.
                  If ctr >= sprDeduction_Sheet1.RowCount - 1 Then
                    sprDeduction_Sheet1.RowCount += 1
                  End If
                  ' The raw Name is compared here, not the name with the prefix removed, so these
                  ' cases match only child elements whose names carry no prefix.
                  Select Case childnode.ChildNodes(j).Name
                    Case "Section80C"
                      ' Val turns the text into a number; "0", an empty value or non-numeric text
                      ' gives 0, so no row is written and the cursor does not move. A value such
                      ' as "150000" fills the section code in column 0 and the claimed amount in
                      ' column 1.
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80C"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80CCC"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80CCC"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80CCDEmployeeOrSE"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80CCDEmployeeOrSE"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80CCDEmployer"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80CCDEmployer"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80CCD1B"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80CCD1B"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80DUsrType"
                      ' A user-type element writes the section code and, in column 3, the
                      ' user-type text into the current row without advancing ctr. The amount
                      ' element for the same section, when it follows and is positive, writes into
                      ' that same row and then advances.
                      sprDeduction_Sheet1.Cells(ctr, 0).Text = "80D"
                      ' Set80ComboCellTypeText receives the section code, the row and the sheet
                      ' before the user-type text is placed in column 3 of that row.
                      Set80ComboCellTypeText("80D", ctr, sprDeduction_Sheet1)
                      sprDeduction_Sheet1.Cells(ctr, 3).Text = get80DUserTypeText(childnode.ChildNodes(j).InnerText)
                    Case "Section80DHealthInsPremium"
                      ' The health-insurance, medical-expenditure and preventive check-up parts of
                      ' 80D go to their own combos and text boxes, not to the grid, so ctr is
                      ' unchanged here.
                      If childnode.ChildNodes(j).HasChildNodes Then
                        For SN = 0 To childnode.ChildNodes(j).ChildNodes.Count - 1
                          If Not childnode.ChildNodes(j).ChildNodes(SN) Is Nothing Then
                            Select Case childnode.ChildNodes(j).ChildNodes(SN).Name.Replace(ITR, "")
                              Case "HealthInsurancePremium"
                                ' Each user-type code is converted to display text by its own
                                ' get80D…Text helper before being shown in the matching combo.
                                cbo80DHealth.Text = get80DUserTypeText(childnode.ChildNodes(j).ChildNodes(SN).InnerText)
                              Case "Sec80DHealthInsurancePremiumUsr"
                                txt80DHealth.Text = childnode.ChildNodes(j).ChildNodes(SN).InnerText
                              Case "MedicalExpenditure"
                                cbo80DMedical.Text = get80DMedicalExpenditureUserTypeText(childnode.ChildNodes(j).ChildNodes(SN).InnerText)
                              Case "Sec80DMedicalExpenditureUsr"
                                txt80DMedical.Text = childnode.ChildNodes(j).ChildNodes(SN).InnerText
                              Case "PreventiveHealthCheckUp"
                                cbo80DPreventive.Text = get80DPreventiveHealthCheckUpUserTypeText(childnode.ChildNodes(j).ChildNodes(SN).InnerText)
                              Case "Sec80DPreventiveHealthCheckUpUsr"
                                txt80DPreventive.Text = childnode.ChildNodes(j).ChildNodes(SN).InnerText
                            End Select
                          End If
                        Next
                      End If
                    Case "Section80DDUsrType"
                      sprDeduction_Sheet1.Cells(ctr, 0).Text = "80DD"
                      Set80ComboCellTypeText("80DD", ctr, sprDeduction_Sheet1)
                      sprDeduction_Sheet1.Cells(ctr, 3).Text = get80DDUserTypeText(childnode.ChildNodes(j).InnerText)
                    ' Following Section80DDUsrType, a positive amount here fills column 1 of the
                    ' row that the user-type element started, and the cursor then moves on.
                    Case "Section80DD"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80DD"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80DDBUsrType"
                      sprDeduction_Sheet1.Cells(ctr, 0).Text = "80DDB"
                      Set80ComboCellTypeText("80DDB", ctr, sprDeduction_Sheet1)
                      sprDeduction_Sheet1.Cells(ctr, 3).Text = get80DDBUserTypeText(childnode.ChildNodes(j).InnerText)
                    Case "Section80DDB"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80DDB"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80E"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80E"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80EE"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80EE"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80G"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80G"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80GG"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80GG"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80GGC"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80GGC"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80UUsrType"
                      sprDeduction_Sheet1.Cells(ctr, 0).Text = "80U"
                      Set80ComboCellTypeText("80U", ctr, sprDeduction_Sheet1)
                      sprDeduction_Sheet1.Cells(ctr, 3).Text = get80UUserTypeText(childnode.ChildNodes(j).InnerText)
                    Case "Section80U"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80U"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80RRB"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80RRB"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80QQB"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80QQB"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80CCG"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80CCG"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    Case "Section80TTA"
                      If Val(childnode.ChildNodes(j).InnerText) > 0 Then
                        sprDeduction_Sheet1.Cells(ctr, 0).Text = "80TTA"
                        sprDeduction_Sheet1.Cells(ctr, 1).Text = childnode.ChildNodes(j).InnerText
                        ctr += 1
                      End If
                    ' The claimed-deduction total is taken from the file rather than summed from
                    ' the grid rows.
                    Case "TotalChapVIADeductions"
                      txtDeduction.Text = childnode.ChildNodes(j).InnerText
                  End Select
                Next
              End If
            ' Allowed amounts do not add rows. Each is written into column 2 of the row that the
            ' claimed-amount pass created for the same section code.
            Case "DeductUndChapVIA"
              If childnode.HasChildNodes Then
                For j = 0 To childnode.ChildNodes.Count - 1
                  Select Case childnode.ChildNodes(j).Name
                    Case "Section80C"
                      ' Scans only the filled rows and stops at the first row whose column 0
                      ' equals the code. If the claimed amount was zero, no such row exists and
                      ' the allowed amount is dropped.
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80C" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80CCC"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80CCC" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80CCDEmployeeOrSE"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80CCDEmployeeOrSE" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80CCDEmployer"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80CCDEmployer" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80CCD1B"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80CCD1B" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    ' The allowed 80D amount goes to its own total box, because 80D amounts were
                    ' not written as grid rows above.
                    Case "Section80D"
                      txtTotal80DDeduction.Text = childnode.ChildNodes(j).InnerText
                    Case "Section80DD"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80DD" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80DDB"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80DDB" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80E"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80E" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80EE"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80EE" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80G"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80G" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80GG"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80GG" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80GGC"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80GGC" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80U"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80U" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80RRB"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80RRB" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80QQB"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80QQB" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80CCG"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80CCG" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    Case "Section80TTA"
                      For x As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(x, 0).Text = "80TTA" Then
                          sprDeduction_Sheet1.Cells(x, 2).Text = childnode.ChildNodes(j).InnerText
                          Exit For
                        End If
                      Next
                    ' The allowed-deduction total is shown separately from the claimed total read
                    ' earlier.
                    Case "TotalChapVIADeductions"
                      txtTotalDeduction.Text = childnode.ChildNodes(j).InnerText
                  End Select
                Next
              End If
          End Select
        End If
      Next

    End If

    ' Tax-computation values map one element to one text box. Unlike the earlier sections,
    ' childnode is not checked for Nothing before use.
    If XMlFile.SelectSingleNode("//" & ITR & "ITR1_TaxComputation", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "ITR1_TaxComputation", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "ITR1_TaxComputation", nsmgr).ChildNodes(i)
        SectionName = childnode.Name.Replace(ITR, "")
        Select Case SectionName
          Case "TotalTaxPayable"
            txtTaxPayableIncome.Text = childnode.InnerText
          Case "Rebate87A"
            txt87A.Text = childnode.InnerText
          Case "TaxPayableOnRebate"
            txtTaxPayableAfterRebate.Text = childnode.InnerText
          Case "EducationCess"
            txtEducationCess.Text = childnode.InnerText
          Case "GrossTaxLiability"
            txtTaxPlusSCEduCess.Text = childnode.InnerText
          Case "Section89"
            txtRelief89.Text = childnode.InnerText
          Case "NetTaxLiability"
            txtBalanceTaxPayable.Text = childnode.InnerText
          Case "TotalIntrstPay"
            txtTotIntrstPayable.Text = childnode.InnerText
          Case "TotTaxPlusIntrstPay"
            txtTotTxplsIntrst.Text = childnode.InnerText
          ' Interest under 234A, 234B and 234C and the 234F fee are nested under IntrstPay, each
          ' matched by its local name.
          Case "IntrstPay"
            If childnode.HasChildNodes Then
              For j = 0 To childnode.ChildNodes.Count - 1
                Select Case childnode.ChildNodes(j).Name.Replace(ITR, "")
                  Case "IntrstPayUs234A"
                    txtInterest234A.Text = childnode.ChildNodes(j).InnerText
                  Case "IntrstPayUs234B"
                    txtInterest234B.Text = childnode.ChildNodes(j).InnerText
                  Case "IntrstPayUs234C"
                    txtInterest234C.Text = childnode.ChildNodes(j).InnerText
                  Case "LateFilingFee234F"
                    txtInterest234F.Text = childnode.ChildNodes(j).InnerText
                End Select
              Next
            End If
        End Select
      Next
    End If

    ' Taxes-paid totals and exempt-income details are nested under TaxesPaid; the balance payable
    ' sits beside it at the section level.
    If XMlFile.SelectSingleNode("//" & ITR & "TaxPaid", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "TaxPaid", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "TaxPaid", nsmgr).ChildNodes(i)
        SectionName = childnode.Name.Replace(ITR, "")
        Select Case SectionName
          Case "TaxesPaid"
            If childnode.HasChildNodes Then
              For j = 0 To childnode.ChildNodes.Count - 1
                Select Case childnode.ChildNodes(j).Name.Replace(ITR, "")
                  Case "AdvanceTax"
                    txtAdvTaxPaid.Text = childnode.ChildNodes(j).InnerText
                  Case "TDS"
                    txtTDSPaid.Text = childnode.ChildNodes(j).InnerText
                  Case "TCS"
                    txtTCSPaid.Text = childnode.ChildNodes(j).InnerText
                  Case "SelfAssessmentTax"
                    txtSATaxPaid.Text = childnode.ChildNodes(j).InnerText
                  Case "TotalTaxesPaid"
                    txtTotalTaxPaid.Text = childnode.ChildNodes(j).InnerText
                  Case "ExcIncSec1038"
                    txtExempt38.Text = childnode.ChildNodes(j).InnerText
                  Case "ExcIncSec1034"
                    txtExempt34.Text = childnode.ChildNodes(j).InnerText
                  Case "OthersInc" 'Others Income
                    ' Each child of OthersInc describes one exempt-income row, and the row index
                    ' equals the child's position, so the grid rows follow document order.
                    Dim hC As XmlNode = childnode.ChildNodes(j)
                    If hC.HasChildNodes Then
                      Dim ch As XmlNode
                      Dim Row As Integer
                      For Row = 0 To hC.ChildNodes.Count - 1
                        ch = hC.ChildNodes(Row)
                        ' Rows are added only when the index is past the last row, so no spare row
                        ' is kept; with RowCount 2, Row 2 makes it 3.
                        If Row > sprExemptIncome_Sheet1.RowCount - 1 Then
                          sprExemptIncome_Sheet1.RowCount += 1
                        End If
                        ' A row with three children also carries a free-text nature of income for
                        ' column 1; any other row fills only the description and the amount.
                        ' Children are fetched by element name, so their order inside a row does
                        ' not matter.
                        If ch.ChildNodes.Count = 3 Then
                          sprExemptIncome_Sheet1.Cells(Row, 0).Value = ch.Item("NatureDesc").InnerText
                          sprExemptIncome_Sheet1.Cells(Row, 1).Text = ch.Item("OthNatOfInc").InnerText
                          ' Val makes the amount numeric, so a missing or non-numeric amount
                          ' becomes 0 before it is written.
                          sprExemptIncome_Sheet1.Cells(Row, 2).Text = Val(ch.Item("OthAmount").InnerText)
                        Else
                          sprExemptIncome_Sheet1.Cells(Row, 0).Value = ch.Item("NatureDesc").InnerText
                          sprExemptIncome_Sheet1.Cells(Row, 2).Text = Val(ch.Item("OthAmount").InnerText)
                        End If
                      Next
                    End If
                    ' Calls the grid's change handler directly, with no sender or arguments, once
                    ' per OthersInc element, so the work it does for that grid runs after the
                    ' load.
                    sprExemptIncome_Change(Nothing, Nothing)
                End Select
              Next
            End If
          Case "BalTaxPayable"
            txtTaxPayable.Text = childnode.InnerText
        End Select
      Next
    End If

    ' Refund amount and bank details. The primary account goes to text boxes, and any additional
    ' accounts go to the bank grid.
    If XMlFile.SelectSingleNode("//" & ITR & "Refund", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "Refund", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "Refund", nsmgr).ChildNodes(i)
        SectionName = childnode.Name.Replace(ITR, "")
        Select Case SectionName
          Case "RefundDue"
            txtRefund.Text = childnode.InnerText
          Case "BankAccountDtls"
            If childnode.HasChildNodes Then
              Dim N As Int16
              Dim rfnd As XmlNode
              For N = 0 To childnode.ChildNodes.Count - 1
                rfnd = childnode.ChildNodes(N)
                Select Case rfnd.Name.Replace(ITR, "")
                  Case "PriBankDetails"
                    ' The primary account's parts are taken by position, not by name: child 0 is
                    ' the IFSC code, child 1 the bank name and child 2 the account number, so a
                    ' file with another order fills the wrong boxes.
                    txtIFSCCODE.Text = rfnd.ChildNodes(0).InnerText
                    txtBankName.Text = rfnd.ChildNodes(1).InnerText
                    txtbankAccountNumber.Text = rfnd.ChildNodes(2).InnerText
                  Case "AddtnlBankDetails"
                    If rfnd.HasChildNodes Then
                      For j = 0 To rfnd.ChildNodes.Count - 1
                        ' Uses the shared cursor k, keeping one spare row after it; the check runs
                        ' once per child, but the row count only grows while k stands at or beyond
                        ' the last row.
                        If k >= sprSchBA_Sheet1.RowCount - 1 Then
                          sprSchBA_Sheet1.RowCount += 1
                        End If
                        Dim nod As XmlNode
                        nod = rfnd.ChildNodes(j)
                        ' Within one additional account, parts are matched by name, so all three
                        ' land in row k whatever their order.
                        Select Case nod.Name.Replace(ITR, "")
                          Case "IFSCCode"
                            sprSchBA_Sheet1.Cells(k, 0).Text = nod.InnerText
                          Case "BankName"
                            sprSchBA_Sheet1.Cells(k, 1).Text = nod.InnerText
                          Case "BankAccountNo"
                            sprSchBA_Sheet1.Cells(k, 2).Text = nod.InnerText
                        End Select
                      Next
                      ' Advances once per AddtnlBankDetails element, after all of its parts, so
                      ' each element fills exactly one row.
                      k += 1
                    End If
                End Select
              Next
            End If
        End Select
      Next
    End If

    ' The only value read through the second registered prefix. If the element is absent, the
    ' error is passed over and the text box keeps its content.
    txtExmtAgri.Text = XMlFile.SelectSingleNode("//ITR1FORM:TaxExmpIntInc", nsmgr).InnerText

    ' Schedule 80G has four donation categories, each filling its own grid with the same column
    ' layout, plus two overall totals.
    If XMlFile.SelectSingleNode("//" & ITR & "Schedule80G", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "Schedule80G", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "Schedule80G", nsmgr).ChildNodes(i)
        If Not childnode Is Nothing Then
          SectionName = childnode.Name.Replace(ITR, "")
          Select Case SectionName
            Case "Don100Percent" 'A
              If childnode.HasChildNodes Then
                For SN = 0 To childnode.ChildNodes.Count - 1
                  ' SN is both the child index and the grid row, so every child, including the
                  ' total elements, holds a row index; the grid keeps one spare row after SN.
                  If SN >= spr80GA_Sheet1.RowCount - 1 Then
                    spr80GA_Sheet1.RowCount += 1
                  End If
                  Select Case childnode.ChildNodes(SN).Name.Replace(ITR, "")
                    Case "DoneeWithPan"
                      If childnode.ChildNodes(SN).HasChildNodes Then
                        For j = 0 To childnode.ChildNodes(SN).ChildNodes.Count - 1
                          ' Each part of a donee is cast to an element and then matched by local
                          ' name, so the donee fields may appear in any order.
                          Dim node As XmlElement = DirectCast(childnode.ChildNodes(SN).ChildNodes(j), XmlElement)
                          If Not node Is Nothing Then
                            Select Case node.Name.Replace(ITR, "")
                              Case "DoneeWithPanName"
                                spr80GA_Sheet1.Cells(SN, 0).Text = node.InnerText
                              Case "DoneePAN"
                                spr80GA_Sheet1.Cells(SN, 5).Text = node.InnerText
                              Case "AddressDetail"
                                ' Address parts are copied by position: children 0, 1 and 3 go to
                                ' columns 1, 2 and 4, and child 2 is passed through DecodeState
                                ' before going to column 3.
                                spr80GA_Sheet1.Cells(SN, 1).Text = node.ChildNodes(0).InnerText
                                spr80GA_Sheet1.Cells(SN, 2).Text = node.ChildNodes(1).InnerText
                                spr80GA_Sheet1.Cells(SN, 3).Text = DecodeState(node.ChildNodes(2).InnerText)
                                spr80GA_Sheet1.Cells(SN, 4).Text = node.ChildNodes(3).InnerText
                              Case "DonationAmt"
                                spr80GA_Sheet1.Cells(SN, 6).Text = node.InnerText
                              Case "EligibleDonationAmt"
                                spr80GA_Sheet1.Cells(SN, 7).Text = node.InnerText
                            End Select
                          End If
                        Next
                      End If
                    ' Category totals come straight from the file and go to text boxes; they are
                    ' not recalculated from the grid.
                    Case "TotEligibleDon100Percent"
                      txtELgAmtDonationA.Text = childnode.ChildNodes(SN).InnerText
                    Case "TotDon100Percent"
                      txtAmtDonationA.Text = childnode.ChildNodes(SN).InnerText
                  End Select
                Next
              End If
            ' Same layout and rules as the first category, written to the second 80G grid and its
            ' total boxes.
            Case "Don50PercentNoApprReqd" 'B
              If childnode.HasChildNodes Then
                For SN = 0 To childnode.ChildNodes.Count - 1
                  If SN >= spr80GB_Sheet1.RowCount - 1 Then
                    spr80GB_Sheet1.RowCount += 1
                  End If
                  Select Case childnode.ChildNodes(SN).Name.Replace(ITR, "")
                    Case "DoneeWithPan"
                      If childnode.ChildNodes(SN).HasChildNodes Then
                        For j = 0 To childnode.ChildNodes(SN).ChildNodes.Count - 1
                          Dim node As XmlElement = DirectCast(childnode.ChildNodes(SN).ChildNodes(j), XmlElement)
                          If Not node Is Nothing Then
                            Select Case node.Name.Replace(ITR, "")
                              Case "DoneeWithPanName"
                                spr80GB_Sheet1.Cells(SN, 0).Text = node.InnerText
                              Case "DoneePAN"
                                spr80GB_Sheet1.Cells(SN, 5).Text = node.InnerText
                              Case "AddressDetail"
                                spr80GB_Sheet1.Cells(SN, 1).Text = node.ChildNodes(0).InnerText
                                spr80GB_Sheet1.Cells(SN, 2).Text = node.ChildNodes(1).InnerText
                                spr80GB_Sheet1.Cells(SN, 3).Text = DecodeState(node.ChildNodes(2).InnerText)
                                spr80GB_Sheet1.Cells(SN, 4).Text = node.ChildNodes(3).InnerText
                              Case "DonationAmt"
                                spr80GB_Sheet1.Cells(SN, 6).Text = node.InnerText
                              Case "EligibleDonationAmt"
                                spr80GB_Sheet1.Cells(SN, 7).Text = node.InnerText
                            End Select
                          End If
                        Next
                      End If
                    Case "TotEligibleDon50Percent"
                      txtELgAmtDonationB.Text = childnode.ChildNodes(SN).InnerText
                    Case "TotDon50PercentNoApprReqd"
                      txtAmtDonationB.Text = childnode.ChildNodes(SN).InnerText
                  End Select
                Next
              End If
            ' Same layout and rules again, for the third 80G grid and its totals.
            Case "Don100PercentApprReqd"
              If childnode.HasChildNodes Then
                For SN = 0 To childnode.ChildNodes.Count - 1
                  If SN >= spr80GC_Sheet1.RowCount - 1 Then
                    spr80GC_Sheet1.RowCount += 1
                  End If
                  Select Case childnode.ChildNodes(SN).Name.Replace(ITR, "")
                    Case "DoneeWithPan"
                      If childnode.ChildNodes(SN).HasChildNodes Then
                        For j = 0 To childnode.ChildNodes(SN).ChildNodes.Count - 1
                          Dim node As XmlElement = DirectCast(childnode.ChildNodes(SN).ChildNodes(j), XmlElement)
                          If Not node Is Nothing Then
                            Select Case node.Name.Replace(ITR, "")
                              Case "DoneeWithPanName"
                                spr80GC_Sheet1.Cells(SN, 0).Text = node.InnerText
                              Case "DoneePAN"
                                spr80GC_Sheet1.Cells(SN, 5).Text = node.InnerText
                              Case "AddressDetail"
                                spr80GC_Sheet1.Cells(SN, 1).Text = node.ChildNodes(0).InnerText
                                spr80GC_Sheet1.Cells(SN, 2).Text = node.ChildNodes(1).InnerText
                                spr80GC_Sheet1.Cells(SN, 3).Text = DecodeState(node.ChildNodes(2).InnerText)
                                spr80GC_Sheet1.Cells(SN, 4).Text = node.ChildNodes(3).InnerText
                              Case "DonationAmt"
                                spr80GC_Sheet1.Cells(SN, 6).Text = node.InnerText
                              Case "EligibleDonationAmt"
                                spr80GC_Sheet1.Cells(SN, 7).Text = node.InnerText
                            End Select
                          End If
                        Next
                      End If
                    Case "TotEligibleDon100PercentApprReqd"
                      txtELgAmtDonationC.Text = childnode.ChildNodes(SN).InnerText
                    Case "TotDon100PercentApprReqd"
                      txtAmtDonationC.Text = childnode.ChildNodes(SN).InnerText
                  End Select
                Next
              End If
            ' Same layout and rules for the fourth 80G grid and its totals.
            Case "Don50PercentApprReqd"
              If childnode.HasChildNodes Then
                For SN = 0 To childnode.ChildNodes.Count - 1
                  If SN >= spr80GD_Sheet1.RowCount - 1 Then
                    spr80GD_Sheet1.RowCount += 1
                  End If
                  Select Case childnode.ChildNodes(SN).Name.Replace(ITR, "")
                    Case "DoneeWithPan"
                      If childnode.ChildNodes(SN).HasChildNodes Then
                        For j = 0 To childnode.ChildNodes(SN).ChildNodes.Count - 1
                          Dim node As XmlElement = DirectCast(childnode.ChildNodes(SN).ChildNodes(j), XmlElement)
                          If Not node Is Nothing Then
                            Select Case node.Name.Replace(ITR, "")
                              Case "DoneeWithPanName"
                                spr80GD_Sheet1.Cells(SN, 0).Text = node.InnerText
                              Case "DoneePAN"
                                spr80GD_Sheet1.Cells(SN, 5).Text = node.InnerText
                              Case "AddressDetail"
                                spr80GD_Sheet1.Cells(SN, 1).Text = node.ChildNodes(0).InnerText
                                spr80GD_Sheet1.Cells(SN, 2).Text = node.ChildNodes(1).InnerText
                                spr80GD_Sheet1.Cells(SN, 3).Text = DecodeState(node.ChildNodes(2).InnerText)
                                spr80GD_Sheet1.Cells(SN, 4).Text = node.ChildNodes(3).InnerText
                              Case "DonationAmt"
                                spr80GD_Sheet1.Cells(SN, 6).Text = node.InnerText
                              Case "EligibleDonationAmt"
                                spr80GD_Sheet1.Cells(SN, 7).Text = node.InnerText
                            End Select
                          End If
                        Next
                      End If
                    Case "TotEligibleDon50PercentApprReqd"
                      txtELgAmtDonationD.Text = childnode.ChildNodes(SN).InnerText
                    Case "TotDon50PercentApprReqd"
                      txtAmtDonationD.Text = childnode.ChildNodes(SN).InnerText
                  End Select
                Next
              End If
            ' Overall 80G totals are copied as stored, independent of the four category totals.
            Case "TotalEligibleDonationsUs80G"
              txtTotEligibleDonat80G.Text = childnode.InnerText
            Case "TotalDonationsUs80G"
              txtTotalDonat80G.Text = childnode.InnerText
          End Select
        End If
      Next
    End If

    ' Salary TDS rows. The row index is the child's position within TDSonSalaries, so the total
    ' element also takes an index, though it writes no grid cells.
    If XMlFile.SelectSingleNode("//" & ITR & "TDSonSalaries", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "TDSonSalaries", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "TDSonSalaries", nsmgr).ChildNodes(i)
        SectionName = childnode.Name.Replace(ITR, "")
        Select Case SectionName
          Case "TDSonSalary"
            ' Keeps one spare row after row i; for example, i = 3 with RowCount 4 grows the grid
            ' to 5.
            If i >= sprTDS16AB_Sheet1.RowCount - 1 Then
              sprTDS16AB_Sheet1.RowCount += 1
            End If
            If childnode.HasChildNodes Then
              For j = 0 To childnode.ChildNodes.Count - 1
                Select Case childnode.ChildNodes.Item(j).Name.Replace(ITR, "")
                  Case "EmployerOrDeductorOrCollectDetl"
                    ' The deductor's details are taken by position: its first child goes to column
                    ' 0 and its second to column 1.
                    sprTDS16AB_Sheet1.Cells(i, 0).Value = childnode.ChildNodes(j).ChildNodes(0).InnerText
                    sprTDS16AB_Sheet1.Cells(i, 1).Value = childnode.ChildNodes(j).ChildNodes(1).InnerText
                  Case "IncChrgSal"
                    sprTDS16AB_Sheet1.Cells(i, 2).Value = childnode.ChildNodes(j).InnerText
                  Case "TotalTDSSal"
                    sprTDS16AB_Sheet1.Cells(i, 3).Value = childnode.ChildNodes(j).InnerText
                End Select
              Next
            End If
          Case "TotalTDSonSalaries"
            txtTotTaxDeductedFrmSal.Text = childnode.InnerText
        End Select
      Next
    End If

    If XMlFile.SelectSingleNode("//" & ITR & "TDSonOthThanSals", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "TDSonOthThanSals", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "TDSonOthThanSals", nsmgr).ChildNodes(i)
        SectionName = childnode.Name.Replace(ITR, "")
        Select Case SectionName
          Case "TDSonOthThanSal"
            If i >= sprTDS16A_Sheet1.RowCount - 1 Then
              sprTDS16A_Sheet1.RowCount += 1
            End If
            If childnode.HasChildNodes Then
              For j = 0 To childnode.ChildNodes.Count - 1
                Select Case childnode.ChildNodes.Item(j).Name.Replace(ITR, "")
                  Case "EmployerOrDeductorOrCollectDetl"
                    sprTDS16A_Sheet1.Cells(i, 0).Value = childnode.ChildNodes(j).ChildNodes(0).InnerText
                    sprTDS16A_Sheet1.Cells(i, 1).Value = childnode.ChildNodes(j).ChildNodes(1).InnerText
                  ' The certificate number and the amount both write column 2, so whichever of the
                  ' two comes later in the row wins.
                  Case "UniqueTDSCerNo"
                    sprTDS16A_Sheet1.Cells(i, 2).Value = childnode.ChildNodes(j).InnerText
                  Case "AmtForTaxDeduct"
                    sprTDS16A_Sheet1.Cells(i, 2).Value = childnode.ChildNodes(j).InnerText
                  Case "DeductedYr"
                    sprTDS16A_Sheet1.Cells(i, 3).Value = childnode.ChildNodes(j).InnerText
                  Case "TotTDSOnAmtPaid"
                    sprTDS16A_Sheet1.Cells(i, 4).Value = childnode.ChildNodes(j).InnerText
                  Case "ClaimOutOfTotTDSOnAmtPaid"
                    sprTDS16A_Sheet1.Cells(i, 5).Value = childnode.ChildNodes(j).InnerText
                End Select
              Next
            End If
          Case "TotalTDSonOthThanSals"
            txtTotAmtClaimed.Text = childnode.InnerText
        End Select
      Next
    End If

    ' Calls the TDS grid's change handler directly so the work it does for that grid runs once on
    ' the imported rows. It runs even if the section was missing.
    sprTDS16A_Change(Nothing, Nothing)

    If XMlFile.SelectSingleNode("//" & ITR & "TDSDtls26QC", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "TDSDtls26QC", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "TDSDtls26QC", nsmgr).ChildNodes(i)
        SectionName = childnode.Name.Replace(ITR, "")
        Select Case SectionName
          Case "TDSDetails26QC"
            If i >= sprTDS26QC_Sheet1.RowCount - 1 Then
              sprTDS26QC_Sheet1.RowCount += 1
            End If
            If childnode.HasChildNodes Then
              For j = 0 To childnode.ChildNodes.Count - 1
                Select Case childnode.ChildNodes.Item(j).Name.Replace(ITR, "")
                  Case "PANofTenant"
                    ' Tenant PAN and name take the first child's text of their element; for an
                    ' element holding only text, that equals its whole text.
                    sprTDS26QC_Sheet1.Cells(i, 0).Value = childnode.ChildNodes(j).ChildNodes(0).InnerText
                  Case "NameOfTenant"
                    sprTDS26QC_Sheet1.Cells(i, 1).Value = childnode.ChildNodes(j).ChildNodes(0).InnerText 'Tenant
                  Case "AmtForTaxDeduct"
                    sprTDS26QC_Sheet1.Cells(i, 2).Value = childnode.ChildNodes(j).InnerText
                  Case "DeductedYr"
                    sprTDS26QC_Sheet1.Cells(i, 3).Value = childnode.ChildNodes(j).InnerText
                  Case "TaxDeducted"
                    sprTDS26QC_Sheet1.Cells(i, 4).Value = childnode.ChildNodes(j).InnerText
                  Case "ClaimOutOfTotTDSOnAmtPaid"
                    sprTDS26QC_Sheet1.Cells(i, 5).Value = childnode.ChildNodes(j).InnerText
                End Select
              Next
            End If
          Case "TotalTDSDetails26QC"
            txtTDS26QC.Text = childnode.InnerText
        End Select
      Next
    End If

    ' Refreshes what depends on the 26QC grid after its rows are in place, in the same way as the
    ' TDS grid above.
    sprTDS26QC_Change(Nothing, Nothing)

    ' TCS rows follow the same rules as the TDS schedules: row index equals child position, one
    ' spare row is kept, and the collector's details are read by position.
    If XMlFile.SelectSingleNode("//" & ITR & "ScheduleTCS", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "ScheduleTCS", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "ScheduleTCS", nsmgr).ChildNodes(i)
        SectionName = childnode.Name.Replace(ITR, "")
        Select Case SectionName
          Case "TCS"
            If i >= sprTCS_Sheet1.RowCount - 1 Then
              sprTCS_Sheet1.RowCount += 1
            End If
            If childnode.HasChildNodes Then
              For j = 0 To childnode.ChildNodes.Count - 1
                Select Case childnode.ChildNodes.Item(j).Name.Replace(ITR, "")
                  Case "EmployerOrDeductorOrCollectDetl"
                    sprTCS_Sheet1.Cells(i, 0).Value = childnode.ChildNodes(j).ChildNodes(0).InnerText
                    sprTCS_Sheet1.Cells(i, 1).Value = childnode.ChildNodes(j).ChildNodes(1).InnerText
                  Case "AmtTaxCollected"
                    sprTCS_Sheet1.Cells(i, 2).Value = childnode.ChildNodes(j).InnerText
                  Case "CollectedYr"
                    sprTCS_Sheet1.Cells(i, 3).Value = childnode.ChildNodes(j).InnerText
                  Case "TotalTCS"
                    sprTCS_Sheet1.Cells(i, 4).Value = childnode.ChildNodes(j).InnerText
                  Case "AmtTCSClaimedThisYear"
                    sprTCS_Sheet1.Cells(i, 5).Value = childnode.ChildNodes(j).InnerText
                End Select
              Next
            End If
          Case "TotalSchTCS"
            txtTotalTCS.Text = childnode.InnerText
        End Select
      Next
    End If

    ' Refreshes what depends on the TCS grid once all of its rows are loaded.
    sprTCS_Change(Nothing, Nothing)

    If XMlFile.SelectSingleNode("//" & ITR & "TaxPayments", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "TaxPayments", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "TaxPayments", nsmgr).ChildNodes(i)
        SectionName = childnode.Name.Replace(ITR, "")
        Select Case SectionName
          Case "TaxPayment"
            ' Tax-payment rows are placed in the same way as the TDS rows: row i matches the
            ' child's position in TaxPayments.
            If i >= sprTxPayment_Sheet1.RowCount - 1 Then
              sprTxPayment_Sheet1.RowCount += 1
            End If
            If childnode.HasChildNodes Then
              For j = 0 To childnode.ChildNodes.Count - 1
                Select Case childnode.ChildNodes(j).Name.Replace(ITR, "")
                  Case "PaymentType"
                    sprTxPayment_Sheet1.Cells(i, 0).Text = childnode.ChildNodes(j).InnerText
                  Case "BSRCode"
                    ' BSR code and deposit date are read from the first child of their elements;
                    ' the date is re-formatted as in the personal-info section.
                    sprTxPayment_Sheet1.Cells(i, 1).Text = childnode.ChildNodes(j).ChildNodes(0).InnerText
                  Case "DateDep"
                    sprTxPayment_Sheet1.Cells(i, 2).Text = Format(CDate(childnode.ChildNodes(j).ChildNodes(0).InnerText), "dd/MM/yyyy")
                  Case "SrlNoOfChaln"
                    sprTxPayment_Sheet1.Cells(i, 3).Value = childnode.ChildNodes(j).InnerText
                  Case "Amt"
                    sprTxPayment_Sheet1.Cells(i, 4).Value = childnode.ChildNodes(j).InnerText
                End Select
              Next
            End If
          Case "TotalTaxPayments"
            txtTotAdvTxAmt.Text = childnode.InnerText
        End Select
      Next
    End If

    ' Verification details, including the verifier's name, father's name and PAN under
    ' Declaration, then capacity, place and date.
    If XMlFile.SelectSingleNode("//" & ITR & "Verification", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "Verification", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "Verification", nsmgr).ChildNodes(i)
        SectionName = childnode.Name.Replace(ITR, "")
        Select Case SectionName
          Case "Declaration"
            If childnode.HasChildNodes Then
              For j = 0 To childnode.ChildNodes.Count - 1
                Select Case childnode.ChildNodes.Item(j).Name.Replace(ITR, "")
                  Case "AssesseeVerName"
                    txtFullName.Text = childnode.ChildNodes(j).InnerText
                  Case "FatherName"
                    txtFatherName.Text = childnode.ChildNodes(j).InnerText
                  Case "AssesseeVerPAN"
                    txtVerificationPAN.Text = childnode.ChildNodes(j).InnerText
                End Select
              Next
            End If
          Case "Capacity"
            ' Capacity is chosen by index: "S" selects the first combo item and "R" the second.
            ' Any other code leaves the selection unchanged.
            If childnode.InnerText = "S" Then
              cboCapacity.SelectedIndex = 0
            ElseIf childnode.InnerText = "R" Then
              cboCapacity.SelectedIndex = 1
            End If
          Case "Place"
            txtFormPlace.Text = childnode.InnerText
          Case "Date"
            ' Reformatted like the other dates; a value CDate cannot parse leaves the mask
            ' unchanged.
            mskFormDate.Text = Format(CDate(childnode.InnerText), "dd/MM/yyyy")
        End Select
      Next
    End If

    ' Preparer details are copied as stored. If the section is missing, the error is passed over
    ' and these boxes keep their content.
    If XMlFile.SelectSingleNode("//" & ITR & "TaxReturnPreparer", nsmgr).HasChildNodes Then
      For i = 0 To XMlFile.SelectSingleNode("//" & ITR & "TaxReturnPreparer", nsmgr).ChildNodes.Count - 1
        childnode = XMlFile.SelectSingleNode("//" & ITR & "TaxReturnPreparer", nsmgr).ChildNodes(i)
        SectionName = childnode.Name.Replace(ITR, "")
        Select Case SectionName
          Case "IdentificationNoOfTRP"
            txtTRPIDNo.Text = childnode.InnerText
          Case "NameOfTRP"
            txtNameOfTRP.Text = childnode.InnerText
          Case "ReImbFrmGov"
            txtTRPAmount.Text = childnode.InnerText
        End Select
      Next
    End If

  End Sub

End Class
