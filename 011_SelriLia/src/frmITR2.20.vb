' Checks the data entered across the tax return form's tabs and FarPoint Spread grids, then
' reports the result. The checks run in a long fixed sequence. Each failed check writes a message
' into the next row of a validation grid, tags that row with a section number and the name of the
' control involved, and advances one shared row counter. There are three kinds of check: required
' or length-limited fields, per-row checks over schedule grids, and cross-schedule equality checks
' that compare totals kept on different tabs. Once every check has run, any non-empty grid row
' means failure. The intButton argument then decides whether to only report, to run schema
' validation and computation, or to switch to the tab that holds the errors.
Imports System.IO
Imports System.Math
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Object
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every validation rule in a fixed order and returns no value; the outcome is reported
    ''' through message boxes, the validation grid, the selected tab and, on success, calls to
    ''' SchemaValidation and ComputationDetails. intButton 0 is a validate-only request. intButton 1
    ''' is used once the XML file at filePath exists, as the closing messages say it has been
    ''' generated there. Any other value always ends in the final branch, which only switches tabs.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal intButton As Int16)
        Dim strError As String
        Dim intRow As Integer
        ' Starts True and is set False only once, after all checks, from the grid's contents. No
        ' individual check touches it, so the outcome depends on the grid rows being non-empty and
        ' not on intRow.
        Dim blnNoValidationError As Boolean
        Dim strPANType As String
        ' Reused in the carried-forward losses loop to hold a date-of-filing text, not a PAN; it
        ' is cleared and reassigned for each of the eight rows.
        Dim strPANType1 As String
        ' Scratch accumulator reused by unrelated totals: the co-ownership percentage of each
        ' property, the Schedule OS gross sum and two sums of the Chapter VI-A deduction sheet.
        ' Each use starts it again (the property check overwrites it, the others reset it to 0),
        ' so dropping a reset would carry the previous total into the next comparison.
        Dim dblTotalPer As Double = 0
        ' Despite its name, it only records whether a tenant row exists for a let-out property; it
        ' is set False again before each property's search.
        Dim blnFoundCoOwner As Boolean
        blnNoValidationError = True
        ' Clears cell data (the final True asks for data only) left by a previous validation run,
        ' so no old message can survive into this one.
        sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount - 1, True)
        ' Shrinking the grid to no rows and then growing it back gives this run a fresh set of
        ' rows, so tags written by a previous run are not left on rows this run does not reach.
        sprValidation_Sheet1.RowCount = 0
        ' Fifty rows are made available for messages; intRow indexes them and every failed check
        ' below advances it by one.
        sprValidation_Sheet1.RowCount = 50
        sprValidation_Sheet1.ColumnCount = 2
        ' intRow is the shared cursor for every check. A check writes its two tags at intRow,
        ' passes intRow and the message to WriteErrorFile, and then increments it, so messages
        ' appear in the grid in the order the checks are coded. The tag on column 0 is a section
        ' number shared by checks on one part of the form. The tag on column 1 is the name of the
        ' control or sheet at fault, or empty where none is named.
        intRow = 0
        'Personnal Information Tab

        If ValidatePAN(txtPAN.Text) = False And Mid(txtPAN.Text, 4, 1) <> "P" And Mid(txtPAN.Text, 4, 1) <> "H" Then
            ' The assessee PAN fails only when ValidatePAN rejects it and its fourth character
            ' (Mid is 1-based) is neither P nor H. A PAN with P or H in that position passes even
            ' when ValidatePAN returns False. For example, a text that fails ValidatePAN with C as
            ' its fourth letter adds this row, while the same text with P there does not.
            strError = "PERSONAL INFORMATION : Please Check the PAN of Assessee"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtPAN"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If Mid(txtVerificationPAN.Text, 4, 1) = "H" Then
            ' Only the fourth character of the verification PAN is examined. An H there is
            ' rejected, and the message asks for the Karta PAN instead; any other character passes
            ' this check.
            strError = "Verification : Please Enter Karta PAN in Verification."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtVerificationPAN"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If txtFatherName.Text = "" Then
            ' The father's name is filed under the verification section (tag 3), though it is
            ' tested among the personal details, and only emptiness is checked.
            strError = "Verification : Please Enter Father Name in Verification."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtFatherName"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If txtLastName.Text = "" Then
            ' Personal information rows use section 0 and name the text box or combo that is
            ' empty, from surname through e-mail.
            strError = "PERSONAL INFORMATION : Last Name or Surname should not be blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLastName"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If IsDate(mskDOB.Text) = False Then
            ' Only whether the masked text parses as a date is tested here. No date comparison is
            ' made, so any parseable birth date passes, and an unfilled mask fails.
            strError = "PERSONAL INFORMATION : Invalid Date of Birth " &
                       "(Date of Birth should be before 01/04/2007)"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "mskDOB"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If cboStatus.Text = "" Then
            ' Status, country, state, employer category and the filing-status combos are checked
            ' only for empty text, so any entry typed into the combo passes, whether or not it is
            ' in its list.
            strError = "PERSONAL INFORMATION : Please select Status, Select 'I' for Individual or 'H' for HUF"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboStatus"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If cboCountry.Text = "" Then
            strError = "PERSONAL INFORMATION : Country Name should not be blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboCountry"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Len(txtMobileNo1.Text) <> 10 Then
            ' The mobile number must be exactly 10 characters long: 9 or 11 characters both fail.
            ' Its characters are not checked for digits.
            strError = "PERSONAL INFORMATION : Enter 10 digit Mobile number is mandatory"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtMobileNo1"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If txtAddress1.Text = "" Then
            ' Flat or door number and area or locality are required independently. City and state
            ' follow with the same empty-text rule.
            strError = "PERSONAL INFORMATION : Flat / Door / Block number is mandatory"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAddress1"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If txtAddress4.Text = "" Then
            strError = "PERSONAL INFORMATION : Area / Locality is mandatory"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAddress4"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If txtCity.Text = "" Then
            strError = "PERSONAL INFORMATION : Enter City / Town. Should not be left blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtCity"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If cboState.Text = "" Then
            strError = "PERSONAL INFORMATION : Select the State from the list provided. NRI can select Other from the list"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboState"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Len(txtPIN.Text) < 6 Then
            ' The pincode fails only when shorter than 6 characters. A blank field has length 0
            ' and fails; a 7-character entry passes.
            strError = "PERSONAL INFORMATION : Please enter 6 digit pincode. (NRI can enter 999999)"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtPIN"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If cboEmployerCategory.Text = "" Then
            strError = "PERSONAL INFORMATION : Please select Employer Category from the list provided"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboEmployerCategory"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If txtEmail1.Text = "" Then
            ' Only emptiness is tested; an e-mail address of any form passes.
            strError = "PERSONAL INFORMATION : Please give correct e-Mail ID. This is mandatory because Acknowledgement will be mailed to Assessee on this e-Mail ID after e-Filing"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtEmail1"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' frmFilingStatus
        If cboReturnCode.Text = "" Then
            ' Return code and return type are each required on their own; the pair is then
            ' cross-checked by the next two rules.
            strError = "FILING STATUS : Please select the Return code for return file u/s. Usually would be 11 for return filed u/s 139(1) "
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboReturnCode"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If cboReturnType.Text = "" Then
            strError = "FILING STATUS : Please select the Return Type"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboReturnType"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If cboReturnType.Text = "Original" And cboReturnCode.Text = "17-Revised Return-139(5)" Then
            ' Compares the exact combo texts, so this check depends on the list item reading
            ' "17-Revised Return-139(5)". A return under that code with type Original adds the
            ' row; any other type passes.
            strError = "FILING STATUS : Return type in Income Details cannot be Original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboReturnType"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If cboReturnType.Text = "Revised" And IsDate(mskRetDate.Text) = False Then
            ' For a Revised return the original filing date must parse as a date; for other types
            ' mskRetDate is not examined. The row's control tag names cboReturnType, not the date
            ' field.
            strError = "FILING STATUS : Please enter the date of filing of Original Return in case of Revised return"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboReturnType"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If cboResStatus.Text = "" Then
            ' Residential status must be chosen before the foreign-asset rule below can be judged
            ' against it.
            strError = "FILING STATUS : Please select the Residential Status"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboResStatus"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If cboResStatus.SelectedIndex <> 0 And cboYNOutsideIndia.Text = "YES" Then
            ' Fails when the residential status is any entry other than the first in its list and
            ' the foreign-asset combo reads "YES"; with the first status selected, YES is
            ' accepted.
            strError = "FILING STATUS : This field is applicable only in case of Resident Assessee. It is to know if the assessee has any interest in any asset/signing authority in any account located outside India."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboResStatus"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        'Representative Assessee
        If rdoYes.Checked = True Then
            If txtReprName.Text = "" Then
                ' The three representative checks run only when the Yes radio button is checked.
                ' Otherwise the representative name, address and PAN are ignored entirely,
                ' whatever they hold.
                strError = "FILING STATUS : Name of representative should not be blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtReprName"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If txtReprAddress.Text = "" Then
                strError = "FILING STATUS : Address of Representative Assessee should not be blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtReprAddress"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If ValidatePAN(mskReprPAN.Text) = False And mskReprPAN.Text <> "" Then
                ' A blank representative PAN is allowed; only a non-empty PAN that ValidatePAN
                ' rejects is flagged, with no fourth-character exemption.
                strError = "FILING STATUS : Please Check the PAN of Representative Assessee"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "mskReprPAN"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        End If

        'Refund Bank
        If txtBankAcNumber.Text = "" Then
            strError = "REFUND : Please enter Bank Account Number (Mandatory in all cases)"
            ' Refund bank rows use section 2, the same section used later for tax-paid mismatches.
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtBankAcNumber"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Len(txtIFSC.Text) <> 11 Then
            ' The IFSC must be exactly 11 characters. An empty IFSC fails both this length test
            ' and the fifth-character test below, adding two rows.
            strError = "REFUND : Please enter 11 digit IFSC Code Number of Bank (Mandatory from AY 2013-14)"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtIFSC"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Mid(txtIFSC.Text, 5, 1) <> "0" Then
            ' Mid reads the fifth character, which must be the digit 0. For example, "ABCD0123456"
            ' passes both IFSC tests, while "ABCD1234567" passes the length test but fails this
            ' one.
            strError = "REFUND : Enter 11 digit IFSC Code of Bank with 4 character should be Zero. (Mandatory From AY 2014-15)"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtIFSC"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If cboAccType.Text = "" Then
            ' Account type is required only as non-empty combo text.
            strError = "REFUND : Please tick the Type of Account Saving / Current (Mandatory from AY 2013-14)"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboAccType"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        'Salary Sheet
        For intCnt = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            ' Walks each salary row below NonEmptyRowCount and gives every employer row the same
            ' five checks. Messages add 1 to intCnt so that rows read as 1-based, and all of them
            ' use section 3 and name sprSalary.
            If sprSalary_Sheet1.Cells(intCnt, 0).Text = "" Then
                strError = "Details of Income from Salary : Please give the name of Employer in Row No. " &
                            intCnt + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            ' The employer PAN is optional; an empty column 1 skips the PAN rule completely.
            strPANType = sprSalary_Sheet1.Cells(intCnt, 1).Text
            If strPANType <> "" Then

                If ValidatePAN(strPANType) = False And Mid(strPANType, 4, 1) <> "P" And Mid(strPANType, 4, 1) <> "H" And Mid(strPANType, 4, 1) <> "C" And Mid(strPANType, 4, 1) <> "F" And Mid(strPANType, 4, 1) <> "A" And Mid(strPANType, 4, 1) <> "T" And Mid(strPANType, 4, 1) <> "B" And Mid(strPANType, 4, 1) <> "L" And Mid(strPANType, 4, 1) <> "J" Then
                    ' The employer PAN passes when ValidatePAN accepts it or when its fourth
                    ' character is any of P, H, C, F, A, T, B, L or J. Only a PAN that fails
                    ' ValidatePAN and has some other letter there is flagged.
                    strError = "Details of Income from Salary : Please Check the PAN of Employer" & intCnt + 1 & " of Schedule S."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If

            End If

            If sprSalary_Sheet1.Cells(intCnt, 2).Text = "" Then
                ' Address, town and state in columns 2 to 4 are required by text emptiness only.
                strError = "Details of Income from Salary : Please give the Address of Employer in Row No. " &
                            intCnt + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSalary_Sheet1.Cells(intCnt, 3).Text = "" Then
                strError = "Details of Income from Salary : Please give the Town / City of Employer in Row No. " &
                            intCnt + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprSalary_Sheet1.Cells(intCnt, 4).Text = "" Then
                strError = "Details of Income from Salary : Please select the State from the given list in Row No. " &
                            intCnt + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If Len(sprSalary_Sheet1.Cells(intCnt, 5).Text) < 6 Then
                ' The employer pincode in column 5 uses the same rule as the assessee's pincode:
                ' shorter than 6 characters fails.
                strError = "Details of Income from Salary : Please give the Pincode in Row No. " &
                            intCnt + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalary"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        'House Property tab
        For intCnt = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            ' Property columns start at 1 and stop before NonEmptyColumnCount, so column 0 is
            ' never treated as a property. A column is validated only when row 18 holds a non-zero
            ' value; Val of a blank cell is 0, so properties with nothing there are skipped.
            ' According to the messages, rows 0 to 6 hold address, city, state, pincode, co-owned
            ' flag, own share and property type.
            If Val(sprHouseProperty_Sheet1.Cells(18, intCnt).Text) <> 0 Then
                If sprHouseProperty_Sheet1.Cells(0, intCnt).Text = "" Then
                    ' Messages give the property column number intCnt directly, since column 0 is
                    ' not a property.
                    strError = "Details of Income from House Property : Please give the Address of Owner in Col No. " &
                                intCnt & " of Schedule HP."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If

                If sprHouseProperty_Sheet1.Cells(1, intCnt).Text = "" Then
                    strError = "Details of Income from House Property : Please give the Town / City of Owner in Col No. " &
                                intCnt & " of Schedule HP."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If

                If sprHouseProperty_Sheet1.Cells(2, intCnt).Text = "" Then
                    strError = "Details of Income from House Property : Please select the State from the given list in Col No. " &
                                intCnt & " of Schedule HP."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If

                If Len(sprHouseProperty_Sheet1.Cells(3, intCnt).Text) < 6 Then
                    ' The property pincode in row 3 uses the same under-6-characters rule as the
                    ' other pincodes.
                    strError = "Details of Income from House Property : Please give the Pincode in Col No. " &
                                intCnt & " of Schedule HP."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If

                ' The co-owned flag in row 4 is compared with the string "True", which a Boolean
                ' True cell value converts to; any other value skips the co-ownership total.
                If sprHouseProperty_Sheet1.Cells(4, intCnt).Value = "True" Then
                    ' Shares are stored as fractions and scaled by 100. The owner's share from row
                    ' 5 starts the total. Then every co-owner row whose column 0 names this
                    ' property adds its column-3 share.
                    dblTotalPer = Val(sprHouseProperty_Sheet1.Cells(5, intCnt).Value) * 100
                    For intCount As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        ' Val returns a number that is compared with the column index written as
                        ' text. VB converts the text back to a number, so a co-owner row holding 2
                        ' belongs to property column 2.
                        If Val(sprITR2CoOwnerProp_Sheet1.Cells(intCount, 0).Value) = intCnt.ToString Then
                            dblTotalPer = dblTotalPer + Val(sprITR2CoOwnerProp_Sheet1.Cells(intCount, 3).Value) * 100
                        End If
                    Next
                    ' Worked example: an own share of 0.5 and one co-owner with 0.3 give 50 + 30 =
                    ' 80, which is at most 90, so the row is added. An own share of 0.5 with a
                    ' co-owner at 0.5 gives 100 and passes. Totals above 90, including those above
                    ' 100, are not flagged.
                    If dblTotalPer <= 90 Then
                        strError = "Details of Income from House Property : if Property is Co-Owned then provide details of Coowner in Col No. " &
                                    intCnt & " of Schedule HP."
                        sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                        sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(intRow, strError)
                        intRow = intRow + 1
                    End If
                End If

                If sprHouseProperty_Sheet1.Cells(6, intCnt).Text = "" Then
                    ' The property type in row 6 must be chosen; the tenant rule below depends on
                    ' its exact text.
                    strError = "Details of Income from House Property : Please select the the type of Property (Let Out/Self-Occupied/Deemed let out) in Col No. " &
                                intCnt & " of Schedule HP."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If

                ' The type must read exactly "Let Out". Such a property needs at least one tenant
                ' row whose column 0 names this property column. The search stops at the first
                ' match, so one tenant row is enough.
                If sprHouseProperty_Sheet1.Cells(6, intCnt).Text = "Let Out" Then
                    blnFoundCoOwner = False
                    For intCount As Int16 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(sprTenantDetails_Sheet1.Cells(intCount, 0).Value) = intCnt.ToString Then
                            blnFoundCoOwner = True
                            Exit For
                        End If
                    Next
                    If blnFoundCoOwner = False Then
                        strError = "Details of Income from House Property : if Property is let out then provide details of Tenant in Col No. " &
                                    intCnt & " of Schedule HP."
                        sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                        sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"
                        WriteErrorFile(intRow, strError)
                        intRow = intRow + 1
                    End If
                End If
            End If
        Next
        '----Check Co-ownership % in HP Tab----
        For intCnt As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
            ' Every co-owner row must carry a non-zero share in column 3. Blank and zero both read
            ' as 0. The row number in this message is the zero-based intCnt, not intCnt + 1.
            If Val(sprITR2CoOwnerProp_Sheet1.Cells(intCnt, 3).Value) = 0 Then
                strError = "Details of Income from House Property : Enter Percent of Co-owner in Row No. " &
                            intCnt & " of Schedule HP."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprHouseProperty"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        'Schedule CG Sheet
        For intRowCnt As Int16 = 0 To sprSetOffCY_Sheet1.NonEmptyRowCount - 1
            '---------Schedule CG Sheet-----1
            For intColCnt As Int16 = 1 To sprSetOffCY_Sheet1.NonEmptyColumnCount - 1
                ' Tests every cell from column 1 onward in every non-empty row of sprSetOffCY. A
                ' negative entry adds one grid row per negative cell, and all of those rows carry
                ' the same message.
                If Val(sprSetOffCY_Sheet1.Cells(intRowCnt, intColCnt).Value) < 0 Then
                    strError = "Schedule CG2 : Value should not be negative in Accrual/receipt of Capital Gain"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSetOffCY"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        Next

        ''---------Schedule CG Sheet-----2 Cell comparision regarding short terms @15%
        If Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value) <>
           Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ' Column 8 of sprCGSetOffLOsses holds the figures compared with column 1 of
            ' sprCurrYearSetoff: row 1 against row 3 for 15 percent, row 3 against row 5, row 4
            ' against row 6 and row 5 against row 7. The comparison is exact on Val's Doubles, so
            ' 1000 against 1000.4 is a mismatch, while two blank cells both read 0 and match.
            strError = "Schedule CG setOff : Total of STCG@15% " &
                        Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value).ToString &
                        " should be equal to, Schedule CYLA -STCG@15% " &
                        Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCGSetOffLOsses"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            ' Same pairing rule as above for the applicable-rates row, tagged as a Schedule CG
            ' set-off error in section 7.
            strError = "Schedule CG setOff : Total of STCG@Applicable Rates " &
                        Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value).ToString &
                        " should be equal to, Schedule BFLA -STCG@Applicable Rates " &
                        Val(sprCurrYearSetoff_Sheet1.Cells(4, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCGSetOffLOsses"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If Val(sprCurrYearSetoff_Sheet1.Cells(6, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            ' Long-term gains at 10 percent: the CYLA cell in row 6 must equal row 4 of the
            ' set-off totals column.
            strError = "Schedule CG setOff : Total of LTCG@10% " &
                        Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value).ToString &
                        " should be equal to, Schedule BFLA -LTCG@10% " &
                        Val(sprCurrYearSetoff_Sheet1.Cells(5, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCGSetOffLOsses"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If Val(sprCurrYearSetoff_Sheet1.Cells(7, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            ' Long-term gains at 20 percent: the CYLA cell in row 7 must equal row 5 of the
            ' set-off totals column.
            strError = "Schedule CG setOff : Total of LTCG@20% " &
                        Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value).ToString &
                        "  should be equal to, Schedule BFLA -LTCG@20% " &
                        Val(sprCurrYearSetoff_Sheet1.Cells(6, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCGSetOffLOsses"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Sums columns 1 to 4 of row 0 of sprSetOffCY, which must equal row 2, column 3 of
        ' sprSetoffBfLosses. For example, 10000, 0, 5000 and blank sum to 15000, so that cell must
        ' read 15000.
        If Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value)) Then
            strError = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG@15% " &
                        Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value)).ToString &
                        " should be equal to, Schedule BFLA -STCG@15% " &
                        Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSetOffCY"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Repeats the summing rule for row 2 of sprSetOffCY against row 4 of sprSetoffBfLosses.
        ' Row 1 of sprSetOffCY is not summed by any of these four checks.
        If Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value)) Then
            strError = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG@Applicable Rates " &
                        Val((Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value))).ToString &
                        "  should be equal to, Schedule BFLA -STCG@Applicable rates " &
                        Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSetOffCY"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Repeats the summing rule for row 3 against row 5, for long-term gains at 10 percent.
        If Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value)) Then
            strError = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG@10 " &
                        Val((Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value))).ToString &
                        " should be equal to, Schedule BFLA -LTCG@10% " &
                        Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSetOffCY"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Repeats the summing rule for row 4 against row 6, for long-term gains at 20 percent.
        If Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value)) Then
            strError = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG@20 " &
                        Val((Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value))).ToString &
                        " should be equal to, Schedule BFLA -LTCG@20% " &
                        Val(sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value).ToString
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSetOffCY"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        'Current Year Loss Set-off, Schedule CYLA
        ''6. If Income from Salary (Gross) is given in Set-off of Losses for Current Year -- should be same in Salary Tax Income 
        If Val(sprCurrYearSetoff_Sheet1.Cells(1, 1).Value) <> Val(txtSalaryIncome.Text) Then
            ' Salary in CYLA row 1 must equal txtSalaryIncome exactly, with no positive-only
            ' guard. Zero on both sides passes; any difference, including a blank CYLA cell
            ' against a non-zero salary, fails.
            strError = "ScheduleCYLA : Salary should be equal to Total of Salary of Schedule Salary"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ''7 If Income from House Property is given in Set-off of Losses for Current Year -- should be same in Income from House Property 
        If Val(sprCurrYearSetoff_Sheet1.Cells(2, 1).Value) <> Val(txtHousePropIncome.Text) And Val(txtHousePropIncome.Text) > 0 Then
            ' The "> 0" guard means the check runs only when house property income is positive. A
            ' loss such as -20000, or a zero figure, skips it whatever CYLA holds.
            strError = "Schedule CYLA : House Property should be equal to Total of House Property of Schedule HP"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ' These five capital gain checks compare the same cells as the set-off checks above
            ' for the 15 percent, applicable-rate, 10 percent and 20 percent rows, so one mismatch
            ' there adds two grid rows under different sections. The 30 percent pair, row 4
            ' against row 2, appears only here.
            strError = "Schedule CYLA : STCG@15Per should be equal to Total of STCG@15Per Income of Schedule CG Setoff Losses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            strError = "Schedule CYLA : STCG@30Per should be equal to Total of STCG@30Per Income of ScheduleCG Setoff Losses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            strError = "Schedule CYLA : STCG@ApplicableRate should be equal to Total of STCG@ApplicableRate Income of Schedule CG Setoff Losses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(6, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            strError = "Schedule CYLA : LTCG@10Per should be equal to Total of LTCG@10% Income of Schedule CG Setoff Losses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(7, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            strError = "Schedule CYLA : LTCG@20Per should be equal to Total of LTCG@20% Income of Schedule CG Setoff Losses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ''9 If Income from other source is given in Set-off of Losses for Current Year -- should be same in Income of Other Source
        If Val(sprCurrYearSetoff_Sheet1.Cells(8, 1).Value) <> Val(txtIncomeFrmOthSrc.Text) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            ' Other sources and race horse income use the same positive-only guard as house
            ' property, so zero or negative figures are never compared with CYLA.
            strError = "Schedule CYLA : Other Sources should be equal to Other Source of Schedule OS"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(9, 1).Value) <> Val(txtBalanceRaceHorseIncome.Text) And Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            strError = "Schedule CYLA : Profit of Race horses should be equal to Race Horses Income of Schedule OS"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCurrYearSetoff"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        'Others Schedule OS Validation
        For intCnt = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            ' A specified-person row is checked only when column 4 has text. A row with an empty
            ' column 4 is skipped, even if its other columns are filled.
            If sprMinorIncome_Sheet1.Cells(intCnt, 4).Text <> "" Then
                If sprMinorIncome_Sheet1.Cells(intCnt, 0).Text = "" Then
                    ' The name, relationship and nature of income in columns 0, 2 and 3 are each
                    ' required, and use section 13.
                    strError = "Income of specified persons : Please enter name of specified person such as spouse, child etc. " &
                                " in Row No. " & intCnt + 1 & " of Schedule SPI."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprMinorIncome"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If

                If sprMinorIncome_Sheet1.Cells(intCnt, 1).Text <> "" Then
                    ' An empty PAN is allowed. A non-empty one fails only when ValidatePAN rejects
                    ' it and its fourth character is not P; no other letter is exempt here.
                    If ValidatePAN(sprMinorIncome_Sheet1.Cells(intCnt, 1).Text) = False And
                             Mid(sprMinorIncome_Sheet1.Cells(intCnt, 1).Text, 4, 1) <> "P" Then
                        strError = "Income of specified persons : Please Check the PAN of specified person"

                        sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                        sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprMinorIncome"
                        WriteErrorFile(intRow, strError)
                        intRow = intRow + 1
                    End If
                End If

                If sprMinorIncome_Sheet1.Cells(intCnt, 2).Text = "" Then
                    strError = "Income of specified persons : Please enter relationship such as father, spouse etc." &
                                " in Row No. " & intCnt + 1 & " of Schedule SPI."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprMinorIncome"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprMinorIncome_Sheet1.Cells(intCnt, 3).Text = "" Then
                    strError = "Income of specified persons : Please enter details such as house property, other sources etc. in Naure of Income" &
                                " in Row No. " & intCnt + 1 & " of Schedule SPI."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprMinorIncome"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            End If
        Next

        'Other Income Schedule OS
        dblTotalPer = 0
        For intCnt = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            If sprOSOther_Sheet1.Cells(intCnt, 0).Text = "" Then
                ' An empty source description is flagged per row, but that row's amount is still
                ' added to the total, so the gross comparison below is unaffected.
                strError = "Schedule OS:- Enter Source Discription in row No. " & intCnt + 1 & " .if not applicable then delete row."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprOSOther"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            dblTotalPer = dblTotalPer + Val(sprOSOther_Sheet1.Cells(intCnt, 1).Value)
        Next
        ' The column-1 total across all rows must equal txtOtherGrossIncome exactly. For example,
        ' rows of 1200 and 800 require 2000. With no rows the total is 0, so any non-zero gross
        ' figure fails.
        If Val(txtOtherGrossIncome.Text) <> dblTotalPer Then
            strError = "Schedule OS:- Other Gross Sheet total should be equal to Total Gross."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 8
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtOtherGrossIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Income chargeable to Income tax at special rates IB
        For intCnts = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' A section code is demanded only when column 2 has text; a row with neither a section
            ' code nor column 2 text passes.
            If sprIncChargebleIT3_Sheet1.Cells(intCnts, 0).Text = "" And sprIncChargebleIT3_Sheet1.Cells(intCnts, 2).Text <> "" Then
                strError = "Income chargeable to Income tax at special rates IB : Please select the Section Code from the given list" &
                            " in Row No. " & intCnts + 1 & " of Schedule SI."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprIncChargebleIT3"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        'Tax Payment Sheet
        'Schedule IT Sheet-->Advance Tax Paid
        For intCnts = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            ' The BSR code must be at least 7 characters after trimming; the empty test is already
            ' covered by the length test. "0510308" passes, "051030" fails, and longer codes are
            ' not rejected.
            If sprAdvanceTax_Sheet1.Cells(intCnts, 1).Text = "" Or Len(Trim(sprAdvanceTax_Sheet1.Cells(intCnts, 1).Text)) < 7 Then
                strError = "TAX PAYMENT : Please give the BSR Code of the Bank" &
                            " in Row No. " & intCnts + 1 & " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' Only parseability of the deposit date is checked; an empty cell fails IsDate and
            ' adds a row.
            If IsDate(sprAdvanceTax_Sheet1.Cells(intCnts, 2).Text) = False Then
                strError = "TAX PAYMENT :Please give the correct date of deposit" &
                            " in Row No. " & intCnts + 1 & " of Schedule IT. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprAdvanceTax_Sheet1.Cells(intCnts, 3).Text = "" Then
                ' The challan serial number in column 3 must be non-empty; its form is not
                ' checked.
                strError = "TAX PAYMENT : Please give the Serial No. of Challan" &
                            " in Row No. " & intCnts + 1 & " of Schedule IT. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprAdvanceTax"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        'Schedule TDS16
        For intCnt = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            ' Each Form 16 row needs the employer name in column 1, with section 14.
            If sprTDS16_Sheet1.Cells(intCnt, 1).Text = "" Then
                strError = "TDS On Salary (Form 16 Details) : Please give the name of employer" &
                            " in Row No. " & intCnt + 1 & " of Schedule TDS1. If not applicable leave the Table blank no need to give zero. "
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            ' When tax deducted in column 3 is positive, the income in column 2 must be non-zero.
            ' A row with zero or blank tax skips this rule.
            If Val(sprTDS16_Sheet1.Cells(intCnt, 3).Value) > 0 Then
                If Val(sprTDS16_Sheet1.Cells(intCnt, 2).Value) = 0 Then
                    strError = "TDS On Salary (Form 16 Details) : Please give the proper amount" &
                                " in Income Changable under the head of salary " &
                                " in Row No. " & intCnt + 1 & " of Schedule TDS On Salary."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            End If
        Next

        For intCnts = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            ' Each Form 16A row needs the deductor name in column 1.
            If sprTDS16A_Sheet1.Cells(intCnts, 1).Text = "" Then
                strError = "TDS On Income (Form 16A Details) : Please give the Name of Deductor in Row No. " &
                            intCnts + 1 & " of Schedule TDS2. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The certificate number fails only when it has 1 to 7 characters. A blank cell and
            ' any entry of 8 or more characters both pass.
            If Len(sprTDS16A_Sheet1.Cells(intCnts, 2).Text) >= 1 And Len(sprTDS16A_Sheet1.Cells(intCnts, 2).Text) <= 7 Then
                strError = "TDS On Income (Form 16A Details) : Please give the Certificate No 8 digite" &
                            " in Row No. " & intCnts + 1 & " of Schedule TDS2. If not available Just put Double OO before the 6-digit number."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        ' strAY is compared as text. This orders correctly because the years share one fixed-width
        ' form: "2015-16" sorts before "2016-17", so the TCS and PTI checks are skipped for it,
        ' while "2017-18" sorts after and runs them.
        If strAY >= "2016-17" Then
            'Schedule TCS
            For intCnt As Int16 = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
                ' The TAN must be exactly 10 characters; a blank cell fails too.
                If Len(sprTCS_Sheet1.Cells(intCnt, 0).Text) <> 10 Then '1
                    strError = "Schedule TCS  : Please give the TAN of Deductor in Row No. " & intCnt + 1 & " of Schedule TCS. If not applicable leave the Table blank no need to give zero"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTCS"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprTCS_Sheet1.Cells(intCnt, 1).Text = "" Then '2
                    ' The deductor name in column 1 is required for every TCS row.
                    strError = "Schedule TCS : Please give the Name of Deductor in Row No. " & intCnt + 1 & " of Schedule TCS. If not applicable leave the Table blank no need to give zero"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTCS"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
            For intCnts As Int16 = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
                If sprPTI_Sheet1.Cells(intCnts, 0).Text = "" Then '1
                    ' PTI rows use section 17. The business name, PAN and income head are each
                    ' required.
                    strError = "Schedule PTI : Please give the Business Name in Row No. " & intCnts + 1 & ""
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 17
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprPTI"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If

                ' For PTI only the PAN's length is checked, not ValidatePAN; any 10 characters
                ' pass.
                If Len(sprPTI_Sheet1.Cells(intCnts, 1).Text) <> 10 Then '2
                    strError = "Schedule PTI : Please give the PAN of Business in Row No. " & intCnts + 1 & ""
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 17
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprPTI"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprPTI_Sheet1.Cells(intCnts, 2).Text = "" Then '3
                    strError = "Schedule PTI : Select the Income Head in Row No. " & intCnts + 1 & ""
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 17
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprPTI"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If

                ' A section code in column 3 is demanded only when the income head is one of the
                ' two exempt-income detail values; other heads may leave it blank.
                If (sprPTI_Sheet1.Cells(intCnts, 2).Text = "SectionBIncomeExmptDetails" Or sprPTI_Sheet1.Cells(intCnts, 2).Text = "SectionCIncomeExmptDetails") And sprPTI_Sheet1.Cells(intCnts, 3).Text = "" Then
                    strError = "Schedule PTI : Give the Section Code in Row No. " & intCnts + 1 & ""
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 17
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprPTI"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If

        '----Verification & Acknowledgement Tab----
        If txtFormPlace.Text = "" Then
            ' The place of verification is required, with section 3.
            strError = "Verification : Please give the Place in Verification"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtFormPlace"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If txtVerificationPAN.Text = "" Then
            ' The donee PAN comparisons below also use this field. When it is blank, a blank donee
            ' PAN equals it and adds a second row.
            strError = "Verification : Please give the PAN in Verification"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtVerificationPAN"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        '----Brought Forward and Carry Forward Losses Sheet----

        For intCnt = 0 To 7
            strPANType1 = ""
            strPANType1 = sprBfCfLosses_Sheet1.Cells(intCnt, 1).Text

            ' Rows 0 to 7 are checked whatever they hold. A row with a positive amount in column 6
            ' needs a parseable filing date in column 1. Rows with zero or blank amounts need no
            ' date. The row number in the message is zero-based.
            If Val(sprBfCfLosses_Sheet1.Cells(intCnt, 6).Value) > 0 And IsDate(strPANType1) = False Then
                strError = "Schedule CFL:Give date of filing in row No." & intCnt
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprBfCfLosses"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        'set off in CYLA HP_LOSS
        If Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value) <>
                Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value) Then
            ' HP loss remaining after current-year set-off, in CYLA row 11 column 2, must equal
            ' CFL row 10 column 2. Blank cells read 0.
            strError = "Schedule CYLA :HP Loss remaining after set-off should be equal to Schedule CFL HP Current Year Loss."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprBfCfLosses"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        For intCnt = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' Each 80G A row needs all six columns, from name to PAN, filled with text; the same
            ' six rules and the PAN rule repeat for the B, C and D sheets.
            If spr80GA_Sheet1.Cells(intCnt, 0).Text = "" Then
                strError = "Schedule 80G A: Enter Name of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GA_Sheet1.Cells(intCnt, 1).Text = "" Then
                strError = "Schedule 80G A: Enter Address of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GA_Sheet1.Cells(intCnt, 2).Text = "" Then
                strError = "Schedule 80G A: Enter City/town/District of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GA_Sheet1.Cells(intCnt, 3).Text = "" Then
                strError = "Schedule 80G A: Enter State of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GA_Sheet1.Cells(intCnt, 4).Text = "" Then
                strError = "Schedule 80G A: Enter PIN of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GA_Sheet1.Cells(intCnt, 5).Text = "" Then
                strError = "Schedule 80G A: Enter PAN in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If txtVerificationPAN.Text = spr80GA_Sheet1.Cells(intCnt, 5).Text Then
                ' The donee PAN is compared with the verification PAN, not txtPAN, as exact text.
                ' The row number is appended straight after the message text. A blank donee PAN
                ' under a blank verification PAN matches here as well as failing the empty-PAN
                ' rule.
                strError = "Schedule 80G A: Donee PAN should not be same as Assessee PAN" & (intCnt + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        '---spr80GB
        For intCnt = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            ' The 80G B sheet repeats the A rules column for column, tagged with its own sheet
            ' name.
            If spr80GB_Sheet1.Cells(intCnt, 0).Text = "" Then
                strError = "Schedule 80G B: Enter Name of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GB_Sheet1.Cells(intCnt, 1).Text = "" Then
                strError = "Schedule 80G B: Enter Address of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GB_Sheet1.Cells(intCnt, 2).Text = "" Then
                strError = "Schedule 80G B: Enter City/town/District of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GB_Sheet1.Cells(intCnt, 3).Text = "" Then
                strError = "Schedule 80G B: Enter State of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GB_Sheet1.Cells(intCnt, 4).Text = "" Then
                strError = "Schedule 80G B: Enter Pincode of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GB_Sheet1.Cells(intCnt, 5).Text = "" Then
                strError = "Schedule 80G B: Enter PAN in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If txtVerificationPAN.Text = spr80GB_Sheet1.Cells(intCnt, 5).Text Then
                strError = "Schedule 80G B: Donee PAN should not be same as Assessee PAN" & (intCnt + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        '----spr80GC
        For intCnt = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            ' The 80G C sheet repeats the same six required columns and the PAN comparison.
            If spr80GC_Sheet1.Cells(intCnt, 0).Text = "" Then
                strError = "Schedule 80G C: Enter Name of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GC_Sheet1.Cells(intCnt, 1).Text = "" Then
                strError = "Schedule 80G C: Enter Address of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GC_Sheet1.Cells(intCnt, 2).Text = "" Then
                strError = "Schedule 80G C: Enter City/Town/District of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GC_Sheet1.Cells(intCnt, 3).Text = "" Then
                strError = "Schedule 80G C: Enter State of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GC_Sheet1.Cells(intCnt, 4).Text = "" Then
                strError = "Schedule 80G C: Enter Pincode of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GC_Sheet1.Cells(intCnt, 5).Text = "" Then
                strError = "Schedule 80G C: Enter PAN in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If txtVerificationPAN.Text = spr80GC_Sheet1.Cells(intCnt, 5).Text Then
                strError = "Schedule 80G C: Donee PAN should not be same as Assessee PAN" & (intCnt + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' '----spr80GD
        For intCnt = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            ' The 80G D sheet repeats the same six required columns and the PAN comparison.
            If spr80GD_Sheet1.Cells(intCnt, 0).Text = "" Then
                strError = "Schedule 80G D: Enter Name of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GD_Sheet1.Cells(intCnt, 1).Text = "" Then
                strError = "Schedule 80G D: Enter Address of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GD_Sheet1.Cells(intCnt, 2).Text = "" Then
                strError = "Schedule 80G D: Enter City/Town/District of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GD_Sheet1.Cells(intCnt, 3).Text = "" Then
                strError = "Schedule 80G D: Enter State of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GD_Sheet1.Cells(intCnt, 4).Text = "" Then
                strError = "Schedule 80G D: Enter Pincode of Donee in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GD_Sheet1.Cells(intCnt, 5).Text = "" Then
                strError = "Schedule 80G D: Enter PAN in Row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If txtVerificationPAN.Text = spr80GD_Sheet1.Cells(intCnt, 5).Text Then
                strError = "Schedule 80G D: Donee PAN should not be same as Assessee PAN" & (intCnt + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        ' TDS paid must equal the sum of salary TDS, Form 16A TDS and seller TDS. For example,
        ' 12000 + 3000 + blank requires 15000. The same comparison is made again under Schedule
        ' TTI below, so one mismatch adds two rows.
        If Val(txtTDSPaid.Text) <> Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text) Then
            strError = "Schedule TDS: Please check TDS Amount in Part B-TTI and Schedule TDS"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtTDSPaid"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Advance tax plus self-assessment tax must equal the tax payment total; the same
        ' comparison recurs under Schedule TTI with its own message.
        If Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalSATax.Text) Then
            strError = "Schedule IT: Please check Advance Tax and SA-Tax Details."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAdvTaxPaid"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        '-------------------CHECK REMAINING SHEETS--------------------------------
        For intCnt = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            ' Each capital gain deduction row needs the section in column 0, the amount in column
            ' 1 and the date in column 3. Column 2 is not checked.
            If sprCGDeduct_Sheet1.Cells(intCnt, 0).Text = "" Then
                strError = "Schedule CG2: Please Select Section in deduction Info row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCGDeduct"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprCGDeduct_Sheet1.Cells(intCnt, 1).Text = "" Then
                strError = "Schedule CG2: Please enter Amount of Deduction in deduction Info row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCGDeduct"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprCGDeduct_Sheet1.Cells(intCnt, 3).Text = "" Then
                strError = "Schedule CG2: Please enter Date of new Assets in deduction Info row No." & intCnt + 1
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprCGDeduct"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        'Schedule EI
        If Val(txtISchEITotal.Text) < 0 Then
            ' Only a negative total is flagged; zero and blank pass. The row names txtSalIncome as
            ' the control.
            strError = "ScheduleEI : Negative not allow in Total Exempt Income."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 13
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSalIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        'Schedule TI
        If Val(txtSalIncome.Text) <> Val(txtSalaryIncome.Text) Then
            ' Salary in Schedule TI must equal the Schedule Salary total exactly. txtSalIncome is
            ' also used by the 80CCD limit and the Form 16 comparison further down.
            strError = "ScheduleTI : Salary Income should be equal to Total of Salary Income of Schedule Salary "
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSalIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        '---Schedule CG Details
        If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
            ' The NonEmptyRowCount > 0 guard around each of these seven loops does not change the
            ' result, since a For loop from 0 to -1 runs no iterations. Each sheet checks only
            ' that column 0 holds an exemption section code.
            For intRowCnt As Int16 = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                If sprDeduct1_Sheet1.Cells(intRowCnt, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct1"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If

        '---Schedule CG Details
        If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
            For intRowCnt As Int16 = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                If sprDeduct2_Sheet1.Cells(intRowCnt, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct2"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If
        If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
            For intRowCnt As Int16 = 0 To sprDeduct31_Sheet1.NonEmptyRowCount - 1
                If sprDeduct31_Sheet1.Cells(intRowCnt, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct31"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If
        If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then
            For intRowCnt As Int16 = 0 To sprDeduct32_Sheet1.NonEmptyRowCount - 1
                If sprDeduct32_Sheet1.Cells(intRowCnt, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct32"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If

        '---Schedule CG Details
        If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then
            For intRowCnt As Int16 = 0 To sprDeduct4_Sheet1.NonEmptyRowCount - 1
                If sprDeduct4_Sheet1.Cells(intRowCnt, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct4"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If
        '---Schedule CG Details
        If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then
            For intRowCnt As Int16 = 0 To sprDeduct51_Sheet1.NonEmptyRowCount - 1
                If sprDeduct51_Sheet1.Cells(intRowCnt, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct51"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If
        If sprDeduct52_Sheet1.NonEmptyRowCount > 0 Then
            For intRowCnt As Int16 = 0 To sprDeduct52_Sheet1.NonEmptyRowCount - 1
                If sprDeduct52_Sheet1.Cells(intRowCnt, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct52"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If
        '---Schedule CG Details
        If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then
            For intRowCnt As Int16 = 0 To sprDeduct6_Sheet1.NonEmptyRowCount - 1
                If sprDeduct6_Sheet1.Cells(intRowCnt, 0).Text = "" Then
                    strError = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduct6"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If

        'Current Year Loss Set-off
        If Val(txtSTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ' The Schedule TI capital gain boxes must equal column 8 of sprCGSetOffLOsses, rows 1
            ' to 5: 15 percent, 30 percent, applicable rates, 10 percent and 20 percent. The
            ' comparison is exact, with no positive-only guard.
            strError = "ScheduleTI : STCG@15Per should be equal to Total of STCG15Per Income of Schedule CG SetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSTCG15Per"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtSTCG30Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            strError = "ScheduleTI : STCG@30Per should be equal to Total of STCG@30Per Income of Schedule CG SetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSTCG30Per"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtSTCGAppRate.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            strError = "ScheduleTI : STCG@ApplicableRates should be equal to Total of STCG@ApplicableRates Income of Schedule CG SetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSTCGAppRate"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtLTCG10Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            strError = "ScheduleTI : LTCG@10Per should be equal to Total of LTCG@10Per Income of Schedule CG SetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLTCG10Per"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtLTCG20Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            strError = "ScheduleTI : LTCG@20Per should be equal to Total of LTCG@20Per Income of Schedule CG SetoffLosses"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLTCG20Per"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtOtherIncome.Text) <> Val(txtIncomeFrmOthSrc.Text) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            ' Same positive-only guard as the CYLA other-sources check: when Schedule OS shows
            ' zero or less, the Schedule TI figure is not compared.
            strError = "ScheduleTI : Other InCome should be equal to Other Source Income of Schedule OS"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtOtherIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtIncSplRate.Text) <> Val(txtIncChrgAtSpecialRate.Text) Then
            ' Special-rate income is compared without a guard, so both must be equal even when
            ' they are zero or blank.
            strError = "ScheduleTI : SpecialRate InCome should be equal to Income Chargeable at Special Rate of Schedule OS"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtIncSplRate"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtRaceHorseIncome.Text) <> Val(txtBalanceRaceHorseIncome.Text) And Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            strError = "ScheduleTI : Other RaceHorse InCome should be equal to Balance RaceHorse Income of Schedule OS"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtRaceHorseIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Current-year losses must equal the sum of CYLA row 10, columns 2 and 3. For example,
        ' 20000 and 5000 require 25000.
        If Val(txtLossesOfCurrentYear.Text) <> Val(Val(sprCurrYearSetoff_Sheet1.Cells(10, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(10, 3).Value)) Then
            strError = "ScheduleTI : Lossess Of CurrentYear should be equal to Current Year Settoff of Schedule CYLA"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLossesOfCurrentYear"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtBfLossesSetOff.Text) <> Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value) Then
            ' Brought-forward set-off must equal BFLA row 9, column 2.
            strError = "ScheduleTI : Lossess Of Brought Forward should be equal to Brought Forward Year Settoff of Schedule BFLA"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtBfLossesSetOff"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        'Schedule Chapter VI A
        If Val(txtDeductionChapVIA.Text) <> Val(txtTotalDeductionAllowable.Text) Then
            ' The Schedule TI deduction must equal the total allowable deduction; the sheet itself
            ' is summed just below.
            strError = "ScheduleTI : Deduction Of ChpVIA should be equal to Total Deduction of Schedule Deduction"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtDeductionChapVIA"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Reset because dblTotalPer still holds the Schedule OS gross total; column 2 of each
        ' deduction row is summed.
        dblTotalPer = 0
        For intCnt As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            dblTotalPer = dblTotalPer + Val(sprDeduction_Sheet1.Cells(intCnt, 2).Value)
        Next
        ' Only a shortfall is flagged here. The later loop compares the same sum for any
        ' inequality, so a shortfall adds a row in both places and an excess only there. For
        ' example, a sheet total of 150000 against 160000 allowable gives two rows, while 170000
        ' gives one.
        If dblTotalPer < Val(txtTotalDeductionAllowable.Text) Then
            strError = "SCHEDULE TI : Deduction u/s Chapter VI-A, Total should be equal to Total of sheet"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtDeductionChapVIA"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        'Schedule SI--- 6. If Income Tax paid on speciall rates tax is same as 30b31
        If Val(txtSchSITotalIncome.Text) <> Val(txtSchdSITotal.Text) Then
            ' The Schedule SI income total in Schedule TI must match the Schedule SI total field
            ' exactly.
            strError = "ScheduleTI : SchSI ToatlIncome should be equal to Total Income of Schedule SI"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSchSITotalIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtAgriIncome.Text) <> Val(txtGrossAgri.Text) Then
            ' Agricultural income must match the gross agricultural figure from Schedule EI, with
            ' blank reading as 0.
            strError = "ScheduleTI : Agriculture Income should be equal to Gross Agriculture Income of Schedule EI"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAgriIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' Carried-forward losses must equal the sum of CFL row 10, columns 2 to 5. For example,
        ' 10000, 0, 2500 and blank require 12500.
        If Val(txtLossesOfCrYear.Text) <> Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 5).Value) Then
            strError = "ScheduleTI : Lossess Of Carried Forward should be equal to Brought/Carried Forward Lossess of ScheduleCFL"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLossesOfCrYear"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        'Schedule TTI--- 2. If Tax payable on special rate is equal to Tax paid on SpecialRate
        If Val(txtSplRateTax.Text) <> Val(txtSITAXTotal.Text) Then
            ' Special-rate tax in Schedule TTI must equal the Schedule SI tax total.
            strError = "ScheduleTTI : Special Rate Tax should be equal to Tax Total of Schedule SI"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSplRateTax"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtRelief90.Text) <> Val(txtTotIncDTAAppl.Text) Then
            ' Both relief fields must match their Schedule TR totals exactly, section 2.
            strError = "ScheduleTTI : Relief90 should be equal to TotalIncome of DTAA Applicable of Schedule TR"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtRelief90"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtRelief91.Text) <> Val(txtTotIncDTANotAppl.Text) Then
            strError = "ScheduleTTI : Relief91 should be equal to TotalIncome of DTAA Not Applicable of Schedule TR"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtRelief91"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalSATax.Text) Then
            ' This repeats the advance and self-assessment tax comparison made above with a
            ' Schedule TTI message.
            strError = "ScheduleTTI : AdvanceTax / SA Tax Paid should be equal to Total AdvanceTax of ScheduleTaxPayment"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAdvTaxPaid"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtTDSPaid.Text) <> Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text) Then
            ' This repeats the TDS sum comparison made above with a Schedule TTI message.
            strError = "ScheduleTTI : TDS Paid should be equal to Toatl Amount Of TDS of ScheduleTDS16,ScheduleTDS16A,Schedule26QB"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtTDSPaid"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtTotal.Text) = 0 And Val(txtTaxPayableOnTotalIncome.Text) > 0 Then
            ' Flags a positive tax on total income when the gross total reads 0, which includes a
            ' blank box.
            strError = "Tax computation has been disclosed but Gross Total Income is nil."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtTotal"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        dblTotalPer = 0
        ' Each deduction row takes at most one branch of this chain, the first whose section text
        ' matches. The running sum at the loop's end includes every row, whichever branch it took.
        For intCnt = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCnt, 0).Text = "80G" Then
                ' Each 80G row is compared with the whole eligible donation total, so with two 80G
                ' rows both must equal that total for neither to be flagged.
                If Val(sprDeduction_Sheet1.Cells(intCnt, 2).Value) <> Val(txtTotalElgDonation.Text) Then
                    strError = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intCnt, 0).Text = "80EE" And strAY <> "2015-16" Then
                ' 80EE is flagged for every assessment year other than "2015-16", including a
                ' blank strAY.
                strError = "Chapter VIA : Deduction 80EE not Applicable from A.Y. 2016-17"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            ElseIf sprDeduction_Sheet1.Cells(intCnt, 0).Text = "80CCD1B" And strAY = "2015-16" Then

                ' 80CCD1B is flagged only when strAY is exactly "2015-16".
                strError = "Chapter VIA : Deduction 80CCD1B  Applicable from A.Y. 2016-17"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1

            ElseIf sprDeduction_Sheet1.Cells(intCnt, 0).Text = "80CCDEmployeeOrSE" And (Val(txtSalIncome.Text) * 0.1 + 10) < Val(sprDeduction_Sheet1.Cells(intCnt, 2).Value) Then
                ' The limit is 10 percent of Schedule TI salary plus 10. Salary 600000 gives
                ' 60010, so a deduction of 60010 passes and 60011 fails. With no salary the limit
                ' is 10.
                strError = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            dblTotalPer = dblTotalPer + Val(sprDeduction_Sheet1.Cells(intCnt, 2).Value)
        Next
        ' The full sheet total must equal the allowable total exactly; an excess is caught only
        ' here.
        If dblTotalPer <> Val(txtTotalDeductionAllowable.Text) Then
            strError = "Deduction under chapter VI A : Sheet total should be same as Total Deduction allowable."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 11
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        'check Bank Details
        For intCnt As Int16 = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            ' The fifth character of the IFSC in column 0 must be 0. An empty IFSC fails, since
            ' Mid returns empty text. Schedule BA rows use section 1 and name no control.
            If Mid(sprSchBA_Sheet1.Cells(intCnt, 0).Text, 5, 1) <> "0" Then
                strError = "Please Provide IFSC in Schedule BA Row No. " & (intCnt + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
                sprValidation_Sheet1.Cells(intRow, 1).Tag = ""
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If sprSchBA_Sheet1.Cells(intCnt, 1).Text = "" Then
                ' Bank name, account number and account type in columns 1 to 3 are each required
                ' by emptiness only.
                strError = "Please Provide Bank Name in Schedule BA Row No. " & (intCnt + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
                sprValidation_Sheet1.Cells(intRow, 1).Tag = ""
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If sprSchBA_Sheet1.Cells(intCnt, 2).Text = "" Then
                strError = "Please Provide A/c No in Schedule BA Row No. " & (intCnt + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
                sprValidation_Sheet1.Cells(intRow, 1).Tag = ""
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If sprSchBA_Sheet1.Cells(intCnt, 3).Text = "" Then
                strError = "Please Provide Bank Account Type in Schedule BA Row No. " & (intCnt + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
                sprValidation_Sheet1.Cells(intRow, 1).Tag = ""
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        'Schedule FSI-----fSIncomeHeadSpeciFied
        For intCnt As Integer = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchdFSI_Sheet1.Cells(intCnt, 3).Text = "" Then
                ' Each FSI row needs an income head in column 3, with section 15.
                strError = "Please select Income head in Schedule FSI Row No. " & (intCnt + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchdFSI"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        'COndtition that Either both FSI and TR are filled or none of them.
        If (sprITR2SchdFSI_Sheet1.NonEmptyRowCount = 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0) Or (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount = 0) Then
            ' Either both Schedule FSI and Schedule TR have rows or neither does. For example, two
            ' FSI rows with an empty TR adds this row; both empty or both filled pass.
            strError = "FSI: If details of Schedule FSI is present then please provide details of Schedule TR or Vice-versa"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 15
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchdFSI"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If


        'Schedule BA
        If Val(txtNoofBankAcc.Text) <> Val(sprSchBA_Sheet1.NonEmptyRowCount + 1) Then
            ' The reported account count must be one more than the Schedule BA rows, so two BA
            ' rows require 3. A blank count reads 0 and fails even with no BA rows, since 0
            ' differs from 1.
            strError = "The details of Bank Accounts held during the year do not match the number of bank accounts reported."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchBA"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        'Check Amount
        If sprTDS16_Sheet1.NonEmptyRowCount > 0 Then
            ' Column 2 of each TDS1 row is summed into a Long, so the running total is converted
            ' to a whole number after each addition.
            Dim lngActualSalary As Long = 0
            For intCnts As Int16 = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
                lngActualSalary = lngActualSalary + Val(sprTDS16_Sheet1.Cells(intCnts, 2).Value)
            Next
            ' Salary must be at least the TDS1 total less 10 percent. 500000 gives 500000 - 50000
            ' = 450000, so 449999 fails and 450000 passes. Math.Round rounds halves to even: 12345
            ' gives 1234.5, which becomes 1234, and the threshold is 11111.
            If Val(txtSalIncome.Text) < lngActualSalary - Round(lngActualSalary * 0.1, 0) Then
                strError = "Amount of salary disclosed in ""Income details/Part BTI"" (" & txtSalIncome.Text & ") is less than 90% of Salary reported in Schedule TDS1. (" & lngActualSalary.ToString & "). Note : If you have imported TDS from 26AS then in 26AS it is the Amount Paid and Not the Income Chargeable under head salary for this user are requested to give Income Chargeable under the head Salary as per Form 16 received from employer in Schedule TDS1 - TDS On Salary (Form 16 Details)."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(intRow, 1).Tag = ""
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
                ' The error row is written before the prompt. Accepting the offer writes the
                ' salary into row 0, column 2 of TDS1, but this run still counts as failed; only a
                ' later validation sees the new value. The offer appears only for a positive
                ' salary and exactly one TDS1 row.
                If Val(txtSalIncome.Text) > 0 And sprTDS16_Sheet1.NonEmptyRowCount = 1 Then
                    If MsgBox(strError & " .Do you want to put Salary Income in Schedule Salary TDS 'Income chargeable under the head Salaries'", vbYesNo) = vbYes Then
                        sprTDS16_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
                    End If
                End If
            End If
        End If

        'Validation for Schedule FA
        If cboYNOutsideIndia.Text = "Yes" And sprSchITR2FAA_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAB_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAC_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAD_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAE_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAF_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAG_Sheet1.NonEmptyRowCount = 0 Then
            ' Schedule FA is required when the foreign-asset combo reads "Yes" and all seven FA
            ' sheets are empty; filling any one sheet is enough.
            strError = "Please enter any one table in Schedule FA"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
            sprValidation_Sheet1.Cells(intRow, 1).Tag = ""
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        'Schedule FA A
        If sprSchITR2FAA_Sheet1.NonEmptyRowCount <> 0 Then
            ' Each FA A row needs columns 1 to 7, 11 and 12. Columns 0 and 8 to 10 are not
            ' checked.
            For intCnt As Int16 = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1
                If sprSchITR2FAA_Sheet1.Cells(intCnt, 1).Text = "" Then
                    strError = "SCHEDULE FA A: Enter the Country Code in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprSchITR2FAA_Sheet1.Cells(intCnt, 2).Text = "" Then
                    strError = "SCHEDULE FA A: Enter the Bank Name in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprSchITR2FAA_Sheet1.Cells(intCnt, 3).Text = "" Then
                    strError = "SCHEDULE FA A: Enter the Address of Bank in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprSchITR2FAA_Sheet1.Cells(intCnt, 4).Text = "" Then
                    strError = "SCHEDULE FA A: Enter the Name mentioned in the account in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprSchITR2FAA_Sheet1.Cells(intCnt, 5).Text = "" Then
                    strError = "SCHEDULE FA A: Please select status from drop-down in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprSchITR2FAA_Sheet1.Cells(intCnt, 6).Text = "" Then
                    strError = "SCHEDULE FA A: Please enter the Account Number in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprSchITR2FAA_Sheet1.Cells(intCnt, 7).Text = "" Then
                    strError = "SCHEDULE FA A: Please enter Account Opening Date in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprSchITR2FAA_Sheet1.Cells(intCnt, 11).Text = "" Then
                    strError = "SCHEDULE FA A: Please enter the schedule where offered in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprSchITR2FAA_Sheet1.Cells(intCnt, 12).Text = "" Then
                    strError = "SCHEDULE FA A: Please enter the item number of schedule in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchITR2FAA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If

        'Schedule FA B
        If sprITR2SchFAB_Sheet1.NonEmptyRowCount <> 0 Then
            ' Each FA B row needs columns 1, 3 to 6, 9, 11 and 12.
            For intCnt As Int16 = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1
                If sprITR2SchFAB_Sheet1.Cells(intCnt, 1).Text = "" Then
                    strError = "SCHEDULE FA B: Enter the Country Code in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAB_Sheet1.Cells(intCnt, 3).Text = "" Then
                    strError = "SCHEDULE FA B: Please enter the Name of the Entity in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAB_Sheet1.Cells(intCnt, 4).Text = "" Then
                    strError = "SCHEDULE FA B: Please enter the Address of the Entity in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAB_Sheet1.Cells(intCnt, 5).Text = "" Then
                    strError = "SCHEDULE FA B: Please enter the nature of interest in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAB_Sheet1.Cells(intCnt, 6).Text = "" Then
                    strError = "SCHEDULE FA B: Please enter Holding Date in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAB_Sheet1.Cells(intCnt, 9).Text = "" Then
                    strError = "SCHEDULE FA B: Please enter Nature of Income in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAB_Sheet1.Cells(intCnt, 11).Text = "" Then
                    strError = "SCHEDULE FA B: Please enter the Schedule where offered in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAB_Sheet1.Cells(intCnt, 12).Text = "" Then
                    strError = "SCHEDULE FA B: Please enter Item number of schedule in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAB"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If

        'Schedule FA C
        If sprITR2SchFAC_Sheet1.NonEmptyRowCount <> 0 Then
            ' Each FA C row needs columns 1, 3, 4, 7, 9 and 10.
            For intCnt As Int16 = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1
                If sprITR2SchFAC_Sheet1.Cells(intCnt, 1).Text = "" Then
                    strError = "SCHEDULE FA C: Enter the Country Code in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAC_Sheet1.Cells(intCnt, 3).Text = "" Then
                    strError = "SCHEDULE FA C: Please select Ownership from drop-down in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAC_Sheet1.Cells(intCnt, 4).Text = "" Then
                    strError = "SCHEDULE FA C: Please enter Date of acquisition in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAC_Sheet1.Cells(intCnt, 7).Text = "" Then
                    strError = "SCHEDULE FA C: Please enter the Nature of Income in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAC_Sheet1.Cells(intCnt, 9).Text = "" Then
                    strError = "SCHEDULE FA C: Please enter the Schedule where offered in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAC_Sheet1.Cells(intCnt, 10).Text = "" Then
                    strError = "SCHEDULE FA C: Please enter Item number of schedule in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAC"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If

        'Schedule FA D
        If sprITR2SchFAD_Sheet1.NonEmptyRowCount <> 0 Then
            ' Each FA D row needs columns 1 to 4, 7, 9 and 10.
            For intCnt As Int16 = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1
                If sprITR2SchFAD_Sheet1.Cells(intCnt, 1).Text = "" Then
                    strError = "SCHEDULE FA D: Enter the Country Code in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAD_Sheet1.Cells(intCnt, 2).Text = "" Then
                    strError = "SCHEDULE FA D: Please enter the Nature of Asset in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAD_Sheet1.Cells(intCnt, 3).Text = "" Then
                    strError = "SCHEDULE FA D: Please select Ownership from drop-down in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAD_Sheet1.Cells(intCnt, 4).Text = "" Then
                    strError = "SCHEDULE FA D: Please enter Date of acquisition in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAD_Sheet1.Cells(intCnt, 7).Text = "" Then
                    strError = "SCHEDULE FA D: Please enter the Nature of Income in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAD_Sheet1.Cells(intCnt, 9).Text = "" Then
                    strError = "SCHEDULE FA D: Please enter the Schedule where offered in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAD_Sheet1.Cells(intCnt, 10).Text = "" Then
                    strError = "SCHEDULE FA D: Please enter Item number of schedule in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAD"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If

        'Schedule FA E
        If sprITR2SchFAE_Sheet1.NonEmptyRowCount <> 0 Then
            ' Each FA E row needs columns 1 to 3, 5, 8 and 9.
            For intCnt As Int16 = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1
                If sprITR2SchFAE_Sheet1.Cells(intCnt, 1).Text = "" Then
                    strError = "SCHEDULE FA E: Please enter the Address of the Institution in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAE_Sheet1.Cells(intCnt, 2).Text = "" Then
                    strError = "SCHEDULE FA E: Please enter the Name of the account holder in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAE_Sheet1.Cells(intCnt, 3).Text = "" Then
                    strError = "SCHEDULE FA E: Please enter the Account Number in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAE_Sheet1.Cells(intCnt, 5).Text = "" Then
                    strError = "SCHEDULE FA E: Please select an option from drop-down in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAE_Sheet1.Cells(intCnt, 8).Text = "" Then
                    strError = "SCHEDULE FA E: Please enter the Schedule where offered in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAE_Sheet1.Cells(intCnt, 9).Text = "" Then
                    strError = "SCHEDULE FA E: Please enter Item number of schedule in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAE"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If

        'Schedule FA F
        If sprITR2SchFAF_Sheet1.NonEmptyRowCount <> 0 Then
            ' Each FA F row needs columns 1 to 11, 14 and 15. Columns 12 and 13 are not checked.
            For intCnt As Int16 = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 1).Text = "" Then
                    strError = "SCHEDULE FA F: Enter the Country Code in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 2).Text = "" Then
                    strError = "SCHEDULE FA F: Please enter the Name of the trust in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 3).Text = "" Then
                    strError = "SCHEDULE FA F: Please enter the address of the trust in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 4).Text = "" Then
                    strError = "SCHEDULE FA F: Please enter the Name of other trustees in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 5).Text = "" Then
                    strError = "SCHEDULE FA F: Please enter the address of other trustees in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 6).Text = "" Then
                    strError = "SCHEDULE FA F: Please enter the Name of Settlor in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 7).Text = "" Then
                    strError = "SCHEDULE FA F: Please enter the address of Settlor in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 8).Text = "" Then
                    strError = "SCHEDULE FA F: Please enter the Name of Beneficiaries in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 9).Text = "" Then
                    strError = "SCHEDULE FA F: Please enter the address of Beneficiaries in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 10).Text = "" Then
                    strError = "SCHEDULE FA F: Please enter the Date since position held in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 11).Text = "" Then
                    strError = "SCHEDULE FA F: Please select an option from drop-down in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 14).Text = "" Then
                    strError = "SCHEDULE FA F: Please enter the Schedule where offered in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAF_Sheet1.Cells(intCnt, 15).Text = "" Then
                    strError = "SCHEDULE FA F: Please enter Item number of schedule in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAF"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If

        'Schedule FA G
        If sprITR2SchFAG_Sheet1.NonEmptyRowCount <> 0 Then
            ' Each FA G row needs columns 1 to 3, 5, 6, 8 and 9.
            For intCnt As Int16 = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1
                If sprITR2SchFAG_Sheet1.Cells(intCnt, 1).Text = "" Then
                    strError = "SCHEDULE FA G: Please enter the Country Code in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 22
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAG_Sheet1.Cells(intCnt, 2).Text = "" Then
                    strError = "SCHEDULE FA G: Please enter the name of person in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 22
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAG_Sheet1.Cells(intCnt, 3).Text = "" Then
                    strError = "SCHEDULE FA G: Please enter the address of person in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAG_Sheet1.Cells(intCnt, 5).Text = "" Then
                    strError = "SCHEDULE FA G: Please enter the Nature of income in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAG_Sheet1.Cells(intCnt, 6).Text = "" Then
                    strError = "SCHEDULE FA G: PPlease select an option from drop-down in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAG_Sheet1.Cells(intCnt, 8).Text = "" Then
                    strError = "SCHEDULE FA G: Please enter the Schedule where offered in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprITR2SchFAG_Sheet1.Cells(intCnt, 9).Text = "" Then
                    strError = "SCHEDULE FA G: Please enter Item number of schedule in row No." & intCnt + 1
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 16
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprITR2SchFAG"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            Next
        End If

        ' The outcome is read from the grid: any non-empty row after all checks means failure. A
        ' run that wrote no text into any row counts as clean.
        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then
            blnNoValidationError = False
        End If

        ' With no errors, intButton 0 only confirms success and runs ComputationDetails; no schema
        ' check is made.
        If blnNoValidationError = True And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ComputationDetails()
        ElseIf blnNoValidationError = False And intButton = 1 Then
            ' With errors after the XML was written, the message names filePath, and the form
            ' switches to the tab at index 18.
            MsgBox("XML file Generated in " & filePath & " but Error found During Validation.", MsgBoxStyle.Critical)
            TabControl1.SelectTab(18)
        ElseIf blnNoValidationError = True And intButton = 1 Then
            ' With no errors after the XML was written, the file at filePath goes through
            ' SchemaValidation, then ComputationDetails runs before the tax-payable check.
            MessageBox.Show("XML Generated Successfully", "GalreRen IT A.Y. " & txtAY.Text)

            SchemaValidation("2", filePath)
            ComputationDetails()
            ' A positive tax payable brings a critical reminder to enter payment details. Zero or
            ' a negative figure brings the informational message instead.
            If Val(txtTaxPayable.Text) > 0 Then
                MsgBox("XML File is a valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." &
                       vbCrLf &
                       "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical)
            Else
                MsgBox("Valid XML File Genarated ." & vbCrLf &
                       " It is recommended to verify your Return & Acknowledgement before upload or submit the Return.", MsgBoxStyle.Information)
            End If
            ' When blnNonAck is False, the acknowledgement picture's click handler is run
            ' directly, passing Nothing as both sender and event arguments.
            If blnNonAck = False Then
                PicNonEReturnAckno_Click(Nothing, Nothing)
            End If
        Else
            ' Reached for errors with intButton 0 and for any intButton other than 0 or 1,
            ' whatever the outcome; it only switches to the tab at index 18.
            TabControl1.SelectTab(18)
        End If

    End Sub

End Class
