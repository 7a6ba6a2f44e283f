' Checks an income tax return held in this form's text boxes, combo boxes and spreadsheet sheets,
' running one rule after another before or after XML generation. Each failed rule writes a numeric
' group tag and the name of the offending control or sheet into row iRow of sprValidation_Sheet1,
' passes that row and a message to WriteErrorFile, then advances iRow. No rule stops the run, so
' one pass can report many problems, and many rules branch on the shared assessment-year text
' strAY. When every rule has run, any non-empty validation row, together with intButton, decides
' between computation, schema validation or sending the user to tab 19.
Option Strict Off
Option Explicit On
Imports MySql.Data.MySqlClient
Imports System.IO ' File Access Function Call
Imports System.Threading 'For Thread.CurrentThread.CurrentCulture 
Imports System.Globalization 'For date dd-MM-yyyy setting of system
Imports System.Xml ' For XML Code Execution
Imports System.Xml.Schema
Imports System.Text.RegularExpressions

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs every rule in a fixed order and only then looks at the validation sheet to decide what
    ''' to do; intButton picks the ending. With 0, a clean result shows a success box and runs
    ''' ComputationDetails. With 1, a failed result reports that the XML in filePath has errors, and
    ''' a clean result runs SchemaValidation and ComputationDetails and may open the
    ''' acknowledgement. Every other combination, including 0 with errors or any intButton other
    ''' than 0 or 1, ends by selecting tab 19 of TabControl1.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(intButton As Int16)
        ' Shared by all rules; each rule sets it just before passing it to WriteErrorFile, so no
        ' text carries over from one failure to the next.
        Dim strVMessage As String
        ' Index of the next free validation row. Each failed rule writes its tags at iRow, passes
        ' iRow to WriteErrorFile, and only then adds one, so failures land on consecutive rows
        ' from 0 in the order the rules run.
        Dim iRow As Integer
        ' Overall result flag. It starts True, and the closing block sets it False only when the
        ' validation sheet reports a non-empty row, so the outcome depends on what is in the sheet
        ' rather than on how far iRow has counted.
        Dim tst As Boolean

        tst = True
        ' Clears cell contents left by an earlier run before the sheet is resized, so nothing from
        ' a previous validation can reach this run's final row count.
        sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount - 1, True)
        ' Dropping to zero rows and then restoring 50 yields fresh empty rows, so the closing
        ' NonEmptyRowCount test sees only rows filled during this call.
        sprValidation_Sheet1.RowCount = 0
        sprValidation_Sheet1.RowCount = 50
        ' Only two columns are used. Column 0 holds the numeric group tag and column 1 the name of
        ' the control or sheet the failure refers to, such as 'txtPAN' or 'sprSalary', or an empty
        ' string where no single control applies.
        sprValidation_Sheet1.ColumnCount = 2

        ''************************* PART A
        iRow = 0 ' Variable to feed Validation result to display the no of row for which error message displayed.
        ' The PAN fails only when ValidatePAN returns False and its fourth character is neither P
        ' nor H, so text with P or H in that place passes whatever ValidatePAN says. For text
        ' shorter than four characters Mid returns an empty string, which matches neither letter,
        ' so such input is judged by ValidatePAN alone.
        If Not (ValidatePAN(txtPAN.Text)) And Mid(txtPAN.Text, 4, 1) <> "P" And Mid(txtPAN.Text, 4, 1) <> "H" Then
            strVMessage = "PERSONAL INFORMATION : Please Check the PAN of Assessee"
            ' Group tag 0 is used by the personal information and filing status rules. Column 1
            ' names txtPAN so the failure can be traced back to that box.
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtPAN"
            ' WriteErrorFile receives the same iRow the tags were just written to. The increment
            ' must come after the call, or the tags and the message would refer to different rows.
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        ' RELATED PERSON TAG
        If Mid(txtVerificationPAN.Text, 4, 1) = "H" Then
            ' Raised whenever the fourth character of the verification PAN is H, whatever else the
            ' form holds. It is filed under group 3 with txtVerificationPAN as the target.
            strVMessage = "Verification : Please Enter Karta PAN in Verification."
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtVerificationPAN"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If txtFatherName.Text = "" Then
            ' The father name is required in every case. The test is an exact comparison with the
            ' empty string, so a single space counts as filled.
            strVMessage = "Verification : Please Enter Father Name in Verification."
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtFatherName"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If txtLastName.Text = "" Then ' Last Name check
            ' Same exact empty-string test as above, so a surname made only of spaces passes.
            strVMessage = "PERSONAL INFORMATION : Last Name or Surname should not be blank"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtLastName"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Not IsDate(mskDOB.Text) Then ' Invalid Date of Birth
            ' IsDate reads the masked text using the current thread culture, so a mask with
            ' unfilled positions, or a day and month order the culture rejects, is reported as an
            ' invalid birth date.
            strVMessage = "PERSONAL INFORMATION : Invalid Date of Birth."
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "mskDOB"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If cboStatus.Text = "" Then ' Status Check
            ' Only an empty combo text fails. Any non-empty text passes this rule, whether or not
            ' it is one of the list items.
            strVMessage = "PERSONAL INFORMATION : Please select Status, Select 'I' for Individual or 'H' for HUF"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "cboStatus"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        If cboCountry.Text = "" Then ' Country Code check
            ' Country is tested only for emptiness here. Its value is read again further down,
            ' where it decides whether the 8-character zip rule applies.
            strVMessage = "PERSONAL INFORMATION : Country Name should not be blank"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "cboCountry"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        If Len(txtMobileNo1.Text) <> 10 Then
            ' Len counts characters, not digits, so any ten-character text passes. A number of 9
            ' or 11 characters gets this message.
            strVMessage = "PERSONAL INFORMATION : Enter 10 digit Mobile number is mandatory"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtMobileNo1"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If txtAadharNo.Text <> "" And cboAadhar.Text = "" And strAY <= "2016-17" Then
            ' Applies only when an Aadhaar number is typed, no Aadhaar status is chosen, and strAY
            ' sorts at or before '2016-17'. strAY is compared as text, which orders these
            ' fixed-width year strings correctly: '2015-16' is less than '2016-17' because their
            ' fourth characters are 5 and 6, while '2017-18' is greater, so the rule is skipped
            ' for later years.
            strVMessage = "PERSONAL INFORMATION :Enter Aadhar no. and select Aadhar Status. "
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtMobileNo1"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If txtAadharNo.Text <> "" And Len(txtAadharNo.Text) < 12 Then
            ' A blank Aadhaar number is allowed. Only a filled value shorter than 12 characters
            ' fails; longer values are not caught here.
            strVMessage = "Part A Personal Information  --  Enter 12 digit Aadhaar No ."
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtAadharNo"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        'AadharID
        If txtAadharId.Text <> "" And Len(txtAadharId.Text) < 28 Then
            ' Same pattern for the enrolment id: blank passes, 1 to 27 characters fail, and 28 or
            ' more pass.
            strVMessage = "Part A Personal Information  --  Enter 28 digit Aadhaar Enrolment Id ."
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtAadharId"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If UCase(cboCountry.Text) <> "INDIA" And Len(txtZipCode.Text) <> 8 And strAY >= "2017-18" Then
            ' For any country other than India the zip code must be exactly 8 characters, but only
            ' when strAY is '2017-18' or later. UCase makes 'india' and 'India' both count as
            ' India, so they skip the rule.
            strVMessage = "Part A Personal Information  --  Enter 8 digit zip code ."
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtZipCode"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If txtAddress1.Text = "" Then ' Flat/Door/Block Check
            ' The address parts (flat or door, area, city, state) are each required separately, so
            ' an empty address block produces four rows in the validation sheet.
            strVMessage = "PERSONAL INFORMATION : Flat / Door / Block number is mandatory"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtAddress1"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If txtAddress4.Text = "" Then ' Area/Locality check
            strVMessage = "PERSONAL INFORMATION : Area / Locality is mandatory"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtAddress4"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If txtCity.Text = "" Then ' City not blank
            strVMessage = "PERSONAL INFORMATION : Enter City / Town. Should not be left blank"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtCity"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If cboState.Text = "" Then ' State code check
            strVMessage = "PERSONAL INFORMATION : Select the State from the list provided. NRI can select Other from the list"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "cboState"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Len(txtPIN.Text) < 6 Then ' Pincode check
            ' Any text of 6 or more characters passes, digits or not. The message's hint to enter
            ' 999999 only works because that value has six characters.
            strVMessage = "PERSONAL INFORMATION : Please enter 6 digit pincode. (NRI can enter 999999)"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtPIN"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If cboEmployerCategory.Text = "" Then ' Employer Category code check
            ' The employer category must be chosen from the combo; an empty text is the only
            ' failure.
            strVMessage = "PERSONAL INFORMATION : Please select Employer Category from the list provided"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "cboEmployerCategory"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        If txtEmail1.Text = "" Then ' e-Mail check
            ' Only emptiness is tested; the text is not checked for any e-mail format.
            strVMessage = "PERSONAL INFORMATION : Please give correct e-Mail ID. This is mandatory because Acknowledgement will be mailed to Assessee on this e-Mail ID after e-Filing"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtEmail1"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        If cboReturnCode.Text = "" Then
            ' The return code must have text. Its exact item text is compared two rules below, so
            ' changing the list items affects that rule too.
            strVMessage = "FILING STATUS : Please select the Return code for return file u/s. Usually would be 11 for return filed u/s 139(1) "
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "cboReturnCode"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If cboReturnType.Text = "" Then
            ' Return type is required on its own. The next two rules combine it with the return
            ' code and the original filing date.
            strVMessage = "FILING STATUS : Please select the Return Type"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "cboReturnType"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If cboReturnType.Text = "Original" And cboReturnCode.Text = "17-Revised Return-139(5)" Then
            ' Both combo texts must match these literals exactly. If the item '17-Revised
            ' Return-139(5)' is renamed in the list, this rule stops matching.
            strVMessage = "FILING STATUS : Return type in Income Details cannot be original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "cboReturnType"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If cboReturnType.Text = "Revised" And IsDate(mskRetDate.Text) = False Then
            ' A Revised return needs the date of the original filing. IsDate decides, so an
            ' unfilled mask or a date the current culture cannot read fails.
            strVMessage = "FILING STATUS : Please enter the date of filing of original Return in case of Revised return"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "cboReturnType"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If cboResStatus.Text = "" Then
            ' Residential status is required; the next rule also reads its selected position.
            strVMessage = "FILING STATUS : Please select the Residential Status"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "cboResStatus"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If cboResStatus.SelectedIndex <> 0 And cboYNOutsideIndia.Text = "YES" Then
            ' SelectedIndex 0 is the first entry of cboResStatus. Any other selection, and also -1
            ' when nothing is selected, fails when cboYNOutsideIndia shows exactly 'YES'.
            strVMessage = "FILING STATUS : This field is applicable only in case of resident assessee. It is to know if the assessee has any interest in any asset/signing authority in any account located outside India."
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "cboResStatus"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If rdoYes.Checked = True Then ' Related Person Check
            If txtReprName.Text = "" Then ' Name of representative check
                ' The representative's name, address and PAN are checked only when rdoYes is
                ' checked. With rdoYes cleared, none of the three rules apply, even if the fields
                ' hold data.
                strVMessage = "FILING STATUS : Name of representative should not be blank"
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtReprName"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If txtReprAddress.Text = "" Then ' Address of representative check
                ' The address is tested only for emptiness, like the name above.
                strVMessage = "FILING STATUS : Address of representative should not be blank"
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtReprAddress"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If Not (ValidatePAN(mskReprPAN.Text)) And mskReprPAN.Text <> "" Then
                ' An empty representative PAN is accepted; only a filled value that ValidatePAN
                ' rejects is reported.
                strVMessage = "FILING STATUS : Please Check the PAN of Representative"
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "mskReprPAN"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        End If
        'Account Type in Bank Details is in Schedule BA
        If txtBankAcNumber.Text = "" Then ' Primary Bank account check
            ' The primary account number only has to be non-empty. Tag 2 marks the refund and bank
            ' group shared by the bank rules that follow and by the later tax-total rules.
            strVMessage = "REFUND : Please enter Bank Account Number (Mandatory in all cases)"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtBankAcNumber"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtNoofBankAcc.Text) <> Val(CStr(sprSchBA_Sheet1.NonEmptyRowCount + 1)) And strAY <= "2016-17" Then ' Number of bank accounts check
            ' For years up to '2016-17', the declared number of accounts must equal the Schedule
            ' BA rows plus one for the primary account. For example, txtNoofBankAcc = 3 with two
            ' filled BA rows gives 2 + 1 = 3 and passes. Val turns an empty box into 0, which
            ' never equals a count of at least 1.
            strVMessage = "The details of Bank Accounts held during the year do not match the number of bank accounts reported."
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchBA"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Len(txtIFSC.Text) <> 11 Then 'Primary Bank IFSC code check
            ' The IFSC must be exactly 11 characters. This rule and the next are independent, so
            ' an empty IFSC produces both messages.
            strVMessage = "REFUND : Please enter 11 digit IFSC Code Number of Bank (Mandatory from AY 2013-14)"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtIFSC"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Mid(txtIFSC.Text, 5, 1) <> "0" Then ' Bank account check
            ' Mid takes the fifth character, counting from 1. Anything other than '0' there fails,
            ' including the empty result when the text is shorter than five characters.
            strVMessage = "REFUND : Enter 11 digit IFSC Code of Bank with 4 character should be Zero. (Mandatory From AY 2014-15)"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtIFSC"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        'Type of Account Saving / Current (Mandatory from AY 2013-14)
        If cboAccType.Text = "" And strAY <= "2016-17" Then ' Bank account type check
            ' Account type is required only while strAY sorts at or before '2016-17'; for later
            ' years the combo may be left blank.
            strVMessage = "REFUND : Please tick the Type of Account Saving / Current (Mandatory from AY 2013-14)"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "cboAccType"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        ' *****************************************************************************************************
        ' Employer Name, Tan and Address Check of Schedule Salary
        For c1 = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1 ' Verify All data is given or not
            If sprSalary_Sheet1.Cells(c1, 0).Text = "" Then  ' Employer Name check
                ' Every Schedule S row index below NonEmptyRowCount is checked field by field, so
                ' one row can produce several messages. Messages show c1 + 1 as the row number,
                ' and all of them share tag 3 and the target 'sprSalary'.
                strVMessage = "Details of Income from Salary : Please give the name of employer in Row No. " & c1 + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSalary"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            ' Employer PAN check
            Dim stremployerpan As String
            ' The employer PAN is optional; a blank cell skips the PAN rule entirely.
            stremployerpan = sprSalary_Sheet1.Cells(c1, 1).Text
            If stremployerpan <> "" Then
                If Not (ValidatePAN(stremployerpan)) And Mid(stremployerpan, 4, 1) <> "P" And Mid(stremployerpan, 4, 1) <> "H" And Mid(stremployerpan, 4, 1) <> "C" And Mid(stremployerpan, 4, 1) <> "F" And Mid(stremployerpan, 4, 1) <> "A" And Mid(stremployerpan, 4, 1) <> "T" And Mid(stremployerpan, 4, 1) <> "B" And Mid(stremployerpan, 4, 1) <> "L" And Mid(stremployerpan, 4, 1) <> "J" Then
                    ' The employer PAN fails only when ValidatePAN returns False and its fourth
                    ' character is outside P, H, C, F, A, T, B, L and J. Any of those nine letters
                    ' lets the value through regardless of ValidatePAN.
                    strVMessage = "Details of Income from Salary : Please Check the PAN of Employer" & c1 + 1 & " of Schedule S."
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 3
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSalary"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            End If
            If sprSalary_Sheet1.Cells(c1, 2).Text = "" Then  ' Employer Address check
                ' Address, town and state columns 2 to 4 are each required; a row missing all
                ' three gets three separate messages.
                strVMessage = "Details of Income from Salary : Please give the Address of employer in Row No. " & c1 + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSalary"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprSalary_Sheet1.Cells(c1, 3).Text = "" Then  ' Employer Town / City check
                strVMessage = "Details of Income from Salary : Please give the Town / City of employer in Row No. " & c1 + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSalary"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprSalary_Sheet1.Cells(c1, 4).Text = "" Then  ' Employer State check
                strVMessage = "Details of Income from Salary : Please select the State from the given list in Row No. " & c1 + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSalary"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If

            If Len(sprSalary_Sheet1.Cells(c1, 5).Text) < 6 Then ' Pincode check
                ' The employer pincode fails below 6 characters, so a blank cell fails as well;
                ' longer text passes.
                strVMessage = "Details of Income from Salary : Please give the Pincode in Row No. " & c1 + 1 & " of Schedule S."
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 3
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSalary"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If

        Next
        ' *****************************************************************************************************
        '     ' Income from house property check
        '  
        For C3 = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            ' Property columns start at 1, so column 0 is skipped. A column is examined only when
            ' row 18 is non-zero after Val; if row 18 is empty or 0, the column gets no address,
            ' type, co-owner or tenant checks. Messages quote C3 directly as the column number.
            If Val(sprHouseProperty_Sheet1.Cells(18, C3).Value) <> 0 Then
                If sprHouseProperty_Sheet1.Cells(0, C3).Text = "" Then ' address of property check
                    ' Rows 0 to 3 of each property column are the address, town, state and
                    ' pincode; each is tested on its own.
                    strVMessage = "Details of Income from House Property : Please give the Address of owner in Col No. " & C3 & " of Schedule HP."
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprHouseProperty"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                If sprHouseProperty_Sheet1.Cells(1, C3).Text = "" Then ' Town / City check
                    strVMessage = "Details of Income from House Property : Please give the Town / City of owner in Col No. " & C3 & " of Schedule HP."
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprHouseProperty"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                If sprHouseProperty_Sheet1.Cells(2, C3).Text = "" Then ' State code check
                    strVMessage = "Details of Income from House Property : Please select the State from the given list in Col No. " & C3 & " of Schedule HP."
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprHouseProperty"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                If Len(sprHouseProperty_Sheet1.Cells(3, C3).Text) < 6 Then ' Pincode check
                    ' Same under-6-characters rule as the other pincodes.
                    strVMessage = "Details of Income from House Property : Please give the Pincode in Col No. " & C3 & " of Schedule HP."
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprHouseProperty"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                ' Only when row 4 of the column equals 'True' must a matching co-owner row exist.
                If sprHouseProperty_Sheet1.Cells(4, C3).Value = "True" Then
                    Dim blnFoundCo As Boolean
                    blnFoundCo = False
                    ' Searches sprITR2CoOwnerProp for a row whose first column, read through Val,
                    ' equals the property column C3, and stops at the first match. With Option
                    ' Strict Off the text from C3.ToString is compared as a number, so a 2 in the
                    ' co-owner sheet matches property column 2.
                    For K1 As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        If Val(sprITR2CoOwnerProp_Sheet1.Cells(K1, 0).Value) = C3.ToString Then
                            blnFoundCo = True
                            Exit For
                        End If
                    Next
                    If blnFoundCo = False Then
                        ' No matching row means a co-owned property has no co-owner details, so
                        ' one message is written for that column.
                        strVMessage = "Details of Income from House Property : if Property is Co-Owned then provide details of Coowner in Col No. " & C3 & " of Schedule HP."
                        sprValidation_Sheet1.Cells(iRow, 0).Tag = 4
                        sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprHouseProperty"
                        Call WriteErrorFile(iRow, strVMessage)
                        iRow = iRow + 1
                    End If
                End If
                If sprHouseProperty_Sheet1.Cells(6, C3).Text = "" Then ' Type of property check
                    ' Property type must be chosen; the next rule depends on the exact text 'Let
                    ' Out' in row 6.
                    strVMessage = "Details of Income from House Property : Please select the the type of Property (Let Out/Self-Occupied/Deemed let out) in Col No. " & C3 & " of Schedule HP."
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprHouseProperty"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                If sprHouseProperty_Sheet1.Cells(6, C3).Text = "Let Out" Then
                    Dim blnFoundTenant As Boolean
                    blnFoundTenant = False
                    ' Tenant rows are linked to a property the same way as co-owners, by holding
                    ' its column number in their first column; any one matching row is enough.
                    For K1 As Int16 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(sprTenantDetails_Sheet1.Cells(K1, 0).Value) = C3.ToString Then
                            blnFoundTenant = True
                            Exit For
                        End If
                    Next
                    If blnFoundTenant = False Then
                        strVMessage = "Details of Income from House Property : if Property is let out then provide details of Tenant in Col No. " & C3 & " of Schedule HP."
                        sprValidation_Sheet1.Cells(iRow, 0).Tag = 4
                        sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprHouseProperty"
                        Call WriteErrorFile(iRow, strVMessage)
                        iRow = iRow + 1
                    End If
                End If
            End If
        Next
        For CoL As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
            ' Every filled co-owner row needs a non-zero share in column 3, whether or not its
            ' property column passed the earlier rules. Val makes blank or non-numeric text 0,
            ' which fails.
            If Val(sprITR2CoOwnerProp_Sheet1.Cells(CoL, 3).Value) = 0 Then
                strVMessage = "Details of Income from House Property : Enter Percent of Co-owner in Row No. " & CoL & " of Schedule HP."
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprHouseProperty"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next

        '     ' *****************************************************************************************************
        '     ' Schedule IP
        For C1 As Int16 = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1
            If sprSchIFPartenerDetail_Sheet1.Cells(C1, 0).Text = "" Then
                ' Partner rows in Schedule IP need a name and a PAN of exactly 10 characters. Only
                ' the length is checked; ValidatePAN is not called.
                strVMessage = "Schedule IP : Provide the name of partner in row No." & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 5
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchIFPartenerDetail"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If Len(sprSchIFPartenerDetail_Sheet1.Cells(C1, 1).Text) <> 10 Then
                strVMessage = "Schedule IP : Provide the PAN of Partner in row No." & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 5
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchIFPartenerDetail"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        '*******************************************************************************************************
        For C1 As Int16 = 0 To sprDetailsofInvfrmPartener_Sheet1.NonEmptyRowCount - 1
            If Len(sprDetailsofInvfrmPartener_Sheet1.Cells(C1, 0).Text) <> 10 Then
                ' Schedule BP partner rows need a PAN of exactly 10 characters, and the amount in
                ' column 2 must not be negative; zero and blank pass.
                strVMessage = "Schedule BP : Provide the PAN of Partner in row No." & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 5
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDetailsofInvfrmPartener"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If Val(sprDetailsofInvfrmPartener_Sheet1.Cells(C1, 2).Value) < 0 Then
                strVMessage = "Schedule BP : Negative Amount not Allowed in row No." & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 5
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDetailsofInvfrmPartener"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        ''***********************************************************************************************
        ' Schedul  CG 2
        For C1 As Int16 = 0 To sprSetOffCY_Sheet1.NonEmptyRowCount - 1
            For C2 As Int16 = 1 To sprSetOffCY_Sheet1.NonEmptyColumnCount - 1
                ' Every cell from column 1 onward in each filled row of sprSetOffCY is tested.
                ' Each negative cell adds the same message, with no row or column number, so three
                ' negative cells give three identical rows in the validation sheet.
                If Val(sprSetOffCY_Sheet1.Cells(C1, C2).Value) < 0 Then
                    strVMessage = "Schedule CG2 : Value should not be negative in Accrual/receipt of Capital Gain"
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSetOffCY"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            Next
        Next
        ''***********************************************************************************************
        ' Schedul  CG 2
        If Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ' Rows 4, 6, 7 and 8 of column 1 of the CYLA sheet must equal rows 1, 3, 4 and 5 of
            ' column 8 of sprCGSetOffLOsses. The same pairs are compared again under Schedule CYLA
            ' below with tag 10, so one mismatch yields two messages in different groups.
            strVMessage = "Schedule CG setOff : Total of STCG@15% " & Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value).ToString & " should be equal to, Schedule CYLA -STCG@15% " & Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value).ToString
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCGSetOffLOsses"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(6, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            ' Pairs CYLA row 6 with set-off row 3; a difference of any size, even 1, fails because
            ' the comparison is exact.
            strVMessage = "Schedule CG setOff : Total of STCG@Applicable Rates " & Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value).ToString & " should be equal to, Schedule BFLA -STCG@Applicable Rates " & Val(sprCurrYearSetoff_Sheet1.Cells(4, 3).Value).ToString
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCGSetOffLOsses"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(7, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            strVMessage = "Schedule CG setOff : Total of LTCG@10% " & Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value).ToString & " should be equal to, Schedule BFLA -LTCG@10% " & Val(sprCurrYearSetoff_Sheet1.Cells(5, 3).Value).ToString
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCGSetOffLOsses"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(8, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            strVMessage = "Schedule CG setOff : Total of LTCG@20% " & Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value).ToString & "  should be equal to, Schedule BFLA -LTCG@20% " & Val(sprCurrYearSetoff_Sheet1.Cells(6, 3).Value).ToString
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCGSetOffLOsses"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        ' Uses the same text ordering of strAY as elsewhere. '2017-18' and later select the
        ' five-column sheet sprSetOffCY17; anything earlier falls to Case Else and the four-column
        ' sprSetOffCY. Each branch compares row totals from column 1 onward with column 3 of
        ' sprSetoffBfLosses in rows 3, 5, 6 and 7.
        Select Case strAY
            Case Is >= "2017-18"
                ' Row 0 of sprSetOffCY17, columns 1 to 5, is summed through Val, so blanks count
                ' as 0. For example 100, 200, blank, 50 and blank total 350, which must equal row
                ' 3, column 3 of sprSetoffBfLosses. The outer Val only re-reads the already
                ' numeric sum.
                If Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) <> Val(Val(sprSetOffCY17_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 5).Value)) Then
                    strVMessage = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG  @ 15 " & Val(Val(sprSetOffCY17_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(0, 5).Value)).ToString & " should be equal to ,Schedule BFLA -STCG@15 " & Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value).ToString
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSetOffCY17"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                ' Same comparison for row 2 against BFLA row 5. Rows 3 and 4 follow against BFLA
                ' rows 6 and 7, so row 1 of the capital gains sheet is not part of these totals.
                If Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) <> Val(Val(sprSetOffCY17_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(2, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(2, 5).Value)) Then
                    strVMessage = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG @ App " & Val(Val(sprSetOffCY17_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(2, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(2, 5).Value)).ToString & " should be equal to ,Schedule BFLA -STCG @ App " & Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value).ToString
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSetOffCY17"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                If Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) <> Val(Val(sprSetOffCY17_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 5).Value)) Then
                    strVMessage = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 10 " & Val(Val(sprSetOffCY17_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(3, 5).Value)).ToString & " should be equal to ,Schedule BFLA -LTCG@10 " & Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value).ToString
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSetOffCY17"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                If Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) <> Val(Val(sprSetOffCY17_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 5).Value)) Then
                    strVMessage = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 20 " & Val(Val(sprSetOffCY17_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 4).Value) + Val(sprSetOffCY17_Sheet1.Cells(4, 5).Value)).ToString & " should be equal to ,Schedule BFLA -LTCG @ 20 " & Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value).ToString
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSetOffCY17"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            Case Else
                ' Years before '2017-18' sum only columns 1 to 4 of sprSetOffCY, but keep the same
                ' row pairing with sprSetoffBfLosses as the branch above.
                If Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value)) Then
                    strVMessage = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG@15 " & Val(Val(sprSetOffCY_Sheet1.Cells(0, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(0, 4).Value)).ToString & "should be equal to ,Schedule BFLA -STCG@15 " & Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value).ToString
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSetOffCY"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                If Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value)) Then
                    strVMessage = "Schedule CG :Accrual/receipt in Capital Gain - Total of STCG @ App " & Val(Val(sprSetOffCY_Sheet1.Cells(2, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(2, 4).Value)).ToString & "should be equal to ,Schedule BFLA -STCG@ App " & Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value).ToString
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSetOffCY"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                If Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value)) Then
                    strVMessage = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 10 " & Val(Val(sprSetOffCY_Sheet1.Cells(3, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(3, 4).Value)).ToString & "should be equal to ,Schedule BFLA -LTCG@10 " & Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value).ToString
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSetOffCY"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                If Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) <> Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value)) Then
                    strVMessage = "Schedule CG :Accrual/receipt in Capital Gain - Total of LTCG @ 20 " & Val(Val(sprSetOffCY_Sheet1.Cells(4, 1).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 2).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 3).Value) + Val(sprSetOffCY_Sheet1.Cells(4, 4).Value)).ToString & "should be equal to ,Schedule BFLA -LTCG@20 " & Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value).ToString
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 8
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSetOffCY"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
        End Select

        ' Schedule CYLA
        If Val(sprCurrYearSetoff_Sheet1.Cells(1, 1).Value) <> Val(txtSalaryIncome.Text) Then
            ' Schedule CYLA rows 1 to 10 of column 1 are matched against totals found elsewhere in
            ' the form, all under tag 10 and 'sprCurrYearSetoff'. Salary is compared even when
            ' zero, so zero in both places passes.
            strVMessage = "Schedule CYLA : Salary should be equal to Total of Salary of ScheduleSalary"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCurrYearSetoff"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        If Val(sprCurrYearSetoff_Sheet1.Cells(2, 1).Value) <> Val(txtHousePropIncome.Text) And Val(txtHousePropIncome.Text) > 0 Then
            ' The house property comparison runs only when the head total is above zero. A loss
            ' such as -20000, or a blank total, skips it, so CYLA row 2 is never compared with a
            ' negative figure.
            strVMessage = "Schedule CYLA : House Property should be equal to Total of House Property of Schedule HP"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCurrYearSetoff"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(3, 1).Value) <> Val(txtBPIncome.Text) Then
            ' Business income is compared in every case, including when both values are zero or
            ' negative.
            strVMessage = "Schedule CYLA : Business Income should be equal to Total of Income of Business"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCurrYearSetoff"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(4, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ' CYLA rows 4 to 8 pair with rows 1 to 5 of column 8 of sprCGSetOffLOsses, one rate
            ' category per row, and each mismatch gets its own message.
            strVMessage = "Schedule CYLA : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCurrYearSetoff"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(5, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            ' Row 5 of CYLA has no counterpart in the earlier CG set-off group, so a mismatch in
            ' this category shows up here and in Schedule TI only.
            strVMessage = "Schedule CYLA : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCurrYearSetoff"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(6, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            strVMessage = "Schedule CYLA : STCGApplicable should be equal to Total of STCGApplicable Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCurrYearSetoff"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(7, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            strVMessage = "Schedule CYLA : LTCG10Per should be equal to Total of LTCG10Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCurrYearSetoff"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(8, 1).Value) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            strVMessage = "Schedule CYLA : LTCG20Per should be equal to Total of LTCG10Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCurrYearSetoff"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(9, 1).Value) <> Val(txtIncomeFrmOthSrc.Text) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            ' Other sources, and race-horse income just below, are compared only when the form's
            ' figure is above zero, like the house property rule.
            strVMessage = "Schedule CYLA : Other Sources should be equal to OtherSource of ScheduleOS"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCurrYearSetoff"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(sprCurrYearSetoff_Sheet1.Cells(10, 1).Value) <> Val(txtBalanceRaceHorseIncome.Text) And Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            strVMessage = "Schedule CYLA : Profit of Race horses should be equal to RaceHorses Income of Schedule OS"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCurrYearSetoff"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        ' *****************************************************************************************************
        ' Schedule SPI
        For C1 = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
            ' Schedule SPI rows are checked only when column 4 has text. Rows with that column
            ' blank are skipped entirely, even if other columns are filled. Tag 14 groups all SPI
            ' messages.
            If sprMinorIncome_Sheet1.Cells(C1, 4).Text <> "" Then
                If sprMinorIncome_Sheet1.Cells(C1, 0).Text = "" Then  ' Specified person name check
                    strVMessage = "Income of specified persons : Please enter name of specified person such as spouse, child etc.  in Row No. " & C1 + 1 & " of Schedule SPI."
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 14
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprMinorIncome"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                If sprMinorIncome_Sheet1.Cells(C1, 1).Text <> "" Then ' Specified person PAN check
                    ' A filled PAN fails only when ValidatePAN returns False and its fourth
                    ' character is not P. This message carries no row number.
                    If Not (ValidatePAN(sprMinorIncome_Sheet1.Cells(C1, 1).Text)) And Mid(sprMinorIncome_Sheet1.Cells(C1, 1).Text, 4, 1) <> "P" Then
                        strVMessage = "Income of specified persons : Please Check the PAN of specified person"
                        sprValidation_Sheet1.Cells(iRow, 0).Tag = 14
                        sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprMinorIncome"
                        Call WriteErrorFile(iRow, strVMessage)
                        iRow = iRow + 1
                    End If
                End If
                If sprMinorIncome_Sheet1.Cells(C1, 2).Text = "" Then  ' Relationship check
                    ' Relationship and nature of income are required in every SPI row that has
                    ' column 4 filled.
                    strVMessage = "Income of specified persons : Please enter relationship such as father, spouse etc. in Row No. " & C1 + 1 & " of Schedule SPI."
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 14
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprMinorIncome"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
                If sprMinorIncome_Sheet1.Cells(C1, 3).Text = "" Then  ' Nature of Income check
                    strVMessage = "Income of specified persons : Please enter details such as house property, other sources etc. in Naure of Income in Row No. " & C1 + 1 & " of Schedule SPI."
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 14
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprMinorIncome"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            End If
        Next

        ' Schedule OS
        Dim dblTempOtherIncome As Double
        ' The running total starts at zero; the loop adds column 1 of every Schedule OS row
        ' through Val and also requires a source description in each row.
        dblTempOtherIncome = 0.0
        For C1 = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1 ' Verify Source Details of Other Income is given or not
            If sprOSOther_Sheet1.Cells(C1, 0).Text = "" Then
                strVMessage = "Schedule OS:- Enter Source Discription in row No. " & C1 + 1 & " .if not applicable then delete row."
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 9
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprOSOther"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            dblTempOtherIncome = dblTempOtherIncome + Val(sprOSOther_Sheet1.Cells(C1, 1).Value)
        Next
        If strAY >= "2017-18" Then
            ' From '2017-18', row 6, column 1 of sprOtherGross is added to the total. It is added
            ' as the raw cell value under Option Strict Off rather than through Val.
            dblTempOtherIncome = dblTempOtherIncome + sprOtherGross_Sheet1.Cells(6, 1).Value
        End If
        ' The gross other income box must equal the computed total exactly. For example, rows of
        ' 1000 and 2500 plus 500 from sprOtherGross give 4000, so txtOtherGrossIncome must read
        ' 4000.
        If Val(txtOtherGrossIncome.Text) <> dblTempOtherIncome Then
            strVMessage = "Schedule OS:- Other Gross Sheet total should be equal to Total Gross."
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtOtherGrossIncome"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        ''********************************************* VI ******************************************
        ' Check for Schedule - SI Tax codes given or not
        For C1 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' A section code is required only in rows whose column 2 has text; a row with both the
            ' code and column 2 empty passes.
            If sprIncChargebleIT3_Sheet1.Cells(C1, 0).Text = "" And sprIncChargebleIT3_Sheet1.Cells(C1, 2).Text <> "" Then  ' Section Code check
                strVMessage = "Income chargeable to Income tax at special rates IB : Please select the Section Code from the given list in Row No. " & C1 + 1 & " of Schedule SI."
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 14
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprIncChargebleIT3"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        ' *****************************************************************************************************
        ' ''  Schedule IT Advance Tax
        '
        '    ' Advance Tax payment check

        For C1 = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            If sprAdvanceTax_Sheet1.Cells(C1, 1).Text = "" Or Len(Trim(sprAdvanceTax_Sheet1.Cells(C1, 1).Text)) < 7 Then  '' Bank BSR Code check
                ' The BSR code must be at least 7 characters after trimming spaces. Each failing
                ' row also gets the hint to leave the table empty rather than enter zero.
                strVMessage = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " & C1 + 1 & " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprAdvanceTax"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If Not IsDate(sprAdvanceTax_Sheet1.Cells(C1, 2).Text) Then ' Date of deposit check
                ' The deposit date is checked with IsDate, which uses the current culture, so text
                ' the culture cannot read as a date fails even if it looks like one to the user.
                strVMessage = "TAX PAYMENT :Please give the correct date of deposit in Row No. " & C1 + 1 & " of Schedule IT. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprAdvanceTax"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprAdvanceTax_Sheet1.Cells(C1, 3).Text = "" Then ' Challan Serial No. check
                ' The challan serial number only needs to be present; its format is not checked.
                strVMessage = "TAX PAYMENT : Please give the Serial No. of Challan in Row No. " & C1 + 1 & " of Schedule IT. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprAdvanceTax"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If

        Next
        '' *******************************************************************************

        '    ' **  Schedule TDS 16
        '    ' Employer Name and TAN of TDS Deductor check
        For C1 = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            If sprTDS16_Sheet1.Cells(C1, 0).Text = "" Then  ' Employer TAN check
                ' Each TDS1 row needs an employer TAN and name; neither is checked for format.
                strVMessage = "TDS On Salary (Form 16 Details) : Please give the TAN of employer in Row No. " & C1 + 1 & " of Schedule TDS1. "
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprTDS16"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprTDS16_Sheet1.Cells(C1, 1).Text = "" Then  ' Employer Name check
                strVMessage = "TDS On Salary (Form 16 Details) : Please give the name of employer in Row No. " & C1 + 1 & " of Schedule TDS1. "
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprTDS16"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If Val(sprTDS16_Sheet1.Cells(C1, 3).Value) > 0 Then
                ' When the tax deducted in column 3 is positive, the chargeable salary in column 2
                ' must be non-zero. A row with no tax deducted may leave column 2 empty.
                If Val(sprTDS16_Sheet1.Cells(C1, 2).Value) = 0 Then ' Income chargeable under salary check
                    strVMessage = "TDS On Salary (Form 16 Details) : Please give the proper amount in Income Changable under the head of salary  in Row No. " & C1 + 1 & " of Schedule TDS On Salary."
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprTDS16"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            End If
        Next

        '    ' Schedule TDS 16A
        '    ' Deductor Name and TAN of TDS Deductor check
        For C1 = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            If sprTDS16A_Sheet1.Cells(C1, 0).Text = "" Then  ' Deductor TAN check
                ' TDS2 rows need a deductor TAN and name. The certificate number in column 2 is
                ' optional, but when given it must have at least 8 characters: lengths 1 to 7
                ' fail, while 0, or 8 and above, pass.
                strVMessage = "TDS On Income (Form 16A Details) : Please give the TAN of Deductor in Row No. " & C1 + 1 & " of Schedule TDS2. "
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprTDS16A"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprTDS16A_Sheet1.Cells(C1, 1).Text = "" Then  ' Deductor Name check
                strVMessage = "TDS On Income (Form 16A Details) : Please give the Name of Deductor in Row No. " & C1 + 1 & " of Schedule TDS2. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprTDS16A"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If Len(sprTDS16A_Sheet1.Cells(C1, 2).Text) >= 1 And Len(sprTDS16A_Sheet1.Cells(C1, 2).Text) <= 7 Then  ' Certificate No check
                strVMessage = "TDS On Income (Form 16A Details) : Please give the Certificate No 8 digite in Row No. " & C1 + 1 & " of Schedule TDS2. If not available Just put Double OO before the 6-digit number."
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprTDS16A"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If

        Next

        ''    ' Part D : Verification
        ''    ' Check for Place
        If txtFormPlace.Text = "" Then
            ' Place in Part D only has to be non-empty.
            strVMessage = "Verification : Please give the Place in Verification"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtFormPlace"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        '    ' Check for PAN
        If txtVerificationPAN.Text = "" Then
            ' Only emptiness of the verification PAN is tested here; its fourth-letter rule ran
            ' near the top, and the 80G tables compare their donee PANs against this same box.
            strVMessage = "Verification : Please give the PAN in Verification"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtVerificationPAN"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        Dim dateORGFILLING As String
        ' Scans exactly rows 0 to 7 of sprBfCfLosses, however many are filled. A row with a
        ' positive amount in column 7 must hold a date in column 1 that IsDate accepts.
        For C1 = 0 To 7
            dateORGFILLING = ""

            dateORGFILLING = sprBfCfLosses_Sheet1.Cells(C1, 1).Text


            If Val(sprBfCfLosses_Sheet1.Cells(C1, 7).Value) > 0 And Not IsDate(dateORGFILLING) Then
                strVMessage = "Schedule CFL:Give date of filing in row No." & C1
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprBfCfLosses"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        For C1 = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' Each 80G table, A to D, is checked the same way: the donee's name, address, city,
            ' state, pincode and PAN must all be present, with tag 13 and the table's sheet name
            ' as the target.
            If spr80GA_Sheet1.Cells(C1, 0).Text = "" Then
                strVMessage = "Schedule 80G A: Enter Name of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GA_Sheet1.Cells(C1, 1).Text = "" Then
                strVMessage = "Schedule 80G A: Enter Address of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GA_Sheet1.Cells(C1, 2).Text = "" Then
                strVMessage = "Schedule 80G A: Enter City/town/District of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GA_Sheet1.Cells(C1, 3).Text = "" Then
                strVMessage = "Schedule 80G A: Enter State of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GA_Sheet1.Cells(C1, 4).Text = "" Then
                strVMessage = "Schedule 80G A: Enter Pincode of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GA_Sheet1.Cells(C1, 5).Text = "" Then
                strVMessage = "Schedule 80G A: Enter PAN in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            ' Compares the donee PAN with the verification PAN, not with txtPAN. Because this is a
            ' plain equality, a row with a blank PAN, when the verification PAN is also blank,
            ' gets this message as well as the missing-PAN message above.
            If txtVerificationPAN.Text = spr80GA_Sheet1.Cells(C1, 5).Text Then
                strVMessage = "Schedule 80G A: Donee PAN should not be same as Assessee PAN" & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        For C1 = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            ' Same six presence rules and PAN comparison as table A, applied to the second
            ' donation table.
            If spr80GB_Sheet1.Cells(C1, 0).Text = "" Then
                strVMessage = "Schedule 80G B: Enter Name of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GB_Sheet1.Cells(C1, 1).Text = "" Then
                strVMessage = "Schedule 80G B: Enter Address of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GB_Sheet1.Cells(C1, 2).Text = "" Then
                strVMessage = "Schedule 80G B: Enter City/town/District of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GB_Sheet1.Cells(C1, 3).Text = "" Then
                strVMessage = "Schedule 80G B: Enter State of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GB_Sheet1.Cells(C1, 4).Text = "" Then
                strVMessage = "Schedule 80G B: Enter Pincode of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GB_Sheet1.Cells(C1, 5).Text = "" Then
                strVMessage = "Schedule 80G B: Enter PAN in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If txtVerificationPAN.Text = spr80GB_Sheet1.Cells(C1, 5).Text Then
                strVMessage = "Schedule 80G B: Donee PAN should not be same as Assessee PAN" & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        For C1 = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            ' Same rules again for the third donation table.
            If spr80GC_Sheet1.Cells(C1, 0).Text = "" Then
                strVMessage = "Schedule 80G C: Enter Name of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GC_Sheet1.Cells(C1, 1).Text = "" Then
                strVMessage = "Schedule 80G C: Enter Address of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GC_Sheet1.Cells(C1, 2).Text = "" Then
                strVMessage = "Schedule 80G C: Enter City/Town/District of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GC_Sheet1.Cells(C1, 3).Text = "" Then
                strVMessage = "Schedule 80G C: Enter State of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GC_Sheet1.Cells(C1, 4).Text = "" Then
                strVMessage = "Schedule 80G C: Enter Pincode of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GC_Sheet1.Cells(C1, 5).Text = "" Then
                strVMessage = "Schedule 80G C: Enter PAN in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If txtVerificationPAN.Text = spr80GC_Sheet1.Cells(C1, 5).Text Then
                strVMessage = "Schedule 80G C: Donee PAN should not be same as Assessee PAN" & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        For C1 = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            ' Same rules again for the fourth donation table.
            If spr80GD_Sheet1.Cells(C1, 0).Text = "" Then
                strVMessage = "Schedule 80G D: Enter Name of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GD_Sheet1.Cells(C1, 1).Text = "" Then
                strVMessage = "Schedule 80G D: Enter Address of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GD_Sheet1.Cells(C1, 2).Text = "" Then
                strVMessage = "Schedule 80G D: Enter City/Town/District of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GD_Sheet1.Cells(C1, 3).Text = "" Then
                strVMessage = "Schedule 80G D: Enter State of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GD_Sheet1.Cells(C1, 4).Text = "" Then
                strVMessage = "Schedule 80G D: Enter Pincode of Donee in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If spr80GD_Sheet1.Cells(C1, 5).Text = "" Then
                strVMessage = "Schedule 80G D: Enter PAN in Row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If txtVerificationPAN.Text = spr80GD_Sheet1.Cells(C1, 5).Text Then
                strVMessage = "Schedule 80G D: Donee PAN should not be same as Assessee PAN" & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 13
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next

        '    ' Check by Adding Tax payments under each schedule should be eqauled to
        '    ' Total Taxes paid
        If Val(txtTDSPaid.Text) <> (Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)) Then
            ' Total TDS claimed must equal the sum of the Form 16, Form 16A and seller TDS boxes,
            ' with Val treating blanks as 0. The same comparison is made again under Schedule TTI
            ' further down, so one mismatch produces two messages.
            strVMessage = "Schedule TDS: Please check TDS Amount in Part B-TTI and Schedule TDS"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtTDSPaid"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        If Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalAdvanceTax.Text) Then
            ' Advance tax plus self-assessment tax must equal the schedule total; for example
            ' 10000 + 5000 requires 15000. This comparison is also repeated under Schedule TTI.
            strVMessage = "Schedule IT: Please check Advance Tax and SA-Tax Details."
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtAdvTaxPaid"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        For c1 = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            ' Each filled capital gains deduction row needs a section in column 0, an amount in
            ' column 1 and a date in column 3; column 2 is not checked.
            If sprCGDeduct_Sheet1.Cells(c1, 0).Text = "" Then
                strVMessage = "Schedule CG2: Please Select Section in deduction Info row No." & c1 + 1
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCGDeduct"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprCGDeduct_Sheet1.Cells(c1, 1).Text = "" Then
                strVMessage = "Schedule CG2: Please enter Amount of Deduction in deduction Info row No." & c1 + 1
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCGDeduct"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprCGDeduct_Sheet1.Cells(c1, 3).Text = "" Then
                strVMessage = "Schedule CG2: Please enter Date of new Assets in deduction Info row No." & c1 + 1
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprCGDeduct"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        If Val(txtISchEITotal.Text) < 0 Then
            ' Only a negative exempt income total fails; zero or blank passes.
            strVMessage = "ScheduleEI : Negative not allow in Total Exempt Income."
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 14
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtSalIncome"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtSalIncome.Text) <> Val(txtSalaryIncome.Text) Then
            ' Schedule TI salary must equal the salary head total exactly. The same box is later
            ' compared with the chargeable salary summed from TDS1.
            strVMessage = "ScheduleTI : Salary Income should be equal to Total of SalaryIncome of Schedule Salary "
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtSalIncome"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If sprDeduct1_Sheet1.NonEmptyRowCount > 0 Then
            For c1 As Int16 = 0 To sprDeduct1_Sheet1.NonEmptyRowCount - 1
                ' Eight deduction sheets, sprDeduct1, 2, 31, 32, 4, 51, 52 and 6, each get the
                ' same blank-section-code rule. All of them use identical message text, so only
                ' the sheet name in the column 1 tag shows which one failed.
                If sprDeduct1_Sheet1.Cells(c1, 0).Text = "" Then
                    strVMessage = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 7
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDeduct1"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            Next
        End If
        If sprDeduct2_Sheet1.NonEmptyRowCount > 0 Then
            For c1 As Int16 = 0 To sprDeduct2_Sheet1.NonEmptyRowCount - 1
                If sprDeduct2_Sheet1.Cells(c1, 0).Text = "" Then
                    strVMessage = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 7
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDeduct2"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            Next
        End If
        If sprDeduct31_Sheet1.NonEmptyRowCount > 0 Then
            For c1 As Int16 = 0 To sprDeduct31_Sheet1.NonEmptyRowCount - 1
                If sprDeduct31_Sheet1.Cells(c1, 0).Text = "" Then
                    strVMessage = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 7
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDeduct31"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            Next
        End If
        If sprDeduct32_Sheet1.NonEmptyRowCount > 0 Then
            For c1 As Int16 = 0 To sprDeduct32_Sheet1.NonEmptyRowCount - 1
                If sprDeduct32_Sheet1.Cells(c1, 0).Text = "" Then
                    strVMessage = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 7
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDeduct32"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            Next
        End If
        If sprDeduct4_Sheet1.NonEmptyRowCount > 0 Then
            For c1 As Int16 = 0 To sprDeduct4_Sheet1.NonEmptyRowCount - 1
                If sprDeduct4_Sheet1.Cells(c1, 0).Text = "" Then
                    strVMessage = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 7
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDeduct4"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            Next
        End If
        If sprDeduct51_Sheet1.NonEmptyRowCount > 0 Then
            For c1 As Int16 = 0 To sprDeduct51_Sheet1.NonEmptyRowCount - 1
                If sprDeduct51_Sheet1.Cells(c1, 0).Text = "" Then
                    strVMessage = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 7
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDeduct51"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            Next
        End If
        If sprDeduct52_Sheet1.NonEmptyRowCount > 0 Then
            For c1 As Int16 = 0 To sprDeduct52_Sheet1.NonEmptyRowCount - 1
                If sprDeduct52_Sheet1.Cells(c1, 0).Text = "" Then
                    strVMessage = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 7
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDeduct52"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            Next
        End If
        If sprDeduct6_Sheet1.NonEmptyRowCount > 0 Then
            For c1 As Int16 = 0 To sprDeduct6_Sheet1.NonEmptyRowCount - 1
                If sprDeduct6_Sheet1.Cells(c1, 0).Text = "" Then
                    strVMessage = "Schedule CG : Exemption Section Code should not be blank in Schedule LTCG"
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 7
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDeduct6"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            Next
        End If
        If Val(txtSTCG15Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value) Then
            ' The Schedule TI capital gains boxes are compared with the same column 8 totals of
            ' sprCGSetOffLOsses used by the CYLA rules, so one wrong set-off total can show up in
            ' up to three groups at once.
            strVMessage = "ScheduleTI : STCG15Per should be equal to Total of STCG15Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtSTCG15Per"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtSTCG30Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value) Then
            ' Short-term gains at 30% appear in the CYLA group and here, but not in the CG set-off
            ' group above.
            strVMessage = "ScheduleTI : STCG30Per should be equal to Total of STCG30Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtSTCG30Per"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtSTCGAppRate.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value) Then
            strVMessage = "ScheduleTI : STCGApprate should be equal to Total of STCGApprate Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtSTCGAppRate"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtLTCG10Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value) Then
            strVMessage = "ScheduleTI : LTCG10Per should be equal to Total of LTCG10Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtLTCG10Per"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtLTCG20Per.Text) <> Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value) Then
            strVMessage = "ScheduleTI : LTCG20Per should be equal to Total of LTCG10Per Income of ScheduleCGSetoffLosses"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtLTCG20Per"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtOtherIncome.Text) <> Val(txtIncomeFrmOthSrc.Text) And Val(txtIncomeFrmOthSrc.Text) > 0 Then
            ' As in CYLA, other income is compared only when the Schedule OS figure is positive.
            strVMessage = "ScheduleTI : Other InCome should be equal to OtherSource Income of Schedule OS"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtOtherIncome"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        If Val(txtIncSplRate.Text) <> Val(txtIncChrgAtSpecialRate.Text) Then
            ' Special-rate income is compared in every case; zero in both boxes passes.
            strVMessage = "ScheduleTI : SpecialRate InCome should be equal to IncomeChargeable at SpecialRate of ScheduleOS"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtIncSplRate"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        If Val(txtRaceHorseIncome.Text) <> Val(txtBalanceRaceHorseIncome.Text) And Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            ' Race-horse income is compared only when the balance figure is positive.
            strVMessage = "ScheduleTI : Other RaceHorse InCome should be equal to Balance RaceHorse Income of Schedule OS"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtRaceHorseIncome"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtLossesOfCurrentYear.Text) <> Val(Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 4).Value)) Then
            ' Current-year losses must equal the sum of CYLA row 11 over columns 2, 3 and 4. For
            ' example, set-offs of 5000, 0 and 2000 require 7000 in txtLossesOfCurrentYear.
            strVMessage = "ScheduleTI : Lossess Of CurrentYear should be equal to Current Year Settoff of Schedule CYLA"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtLossesOfCurrentYear"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtBfLossesSetOff.Text) <> Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value) Then
            ' The brought-forward set-off is a single cell, row 10 column 2 of sprSetoffBfLosses.
            strVMessage = "ScheduleTI : Lossess Of BroughtForward should be equal to Brought Forward Year Settoff of Schedule BFLA"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtBfLossesSetOff"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        If Val(txtDeductionChapVIA.Text) <> Val(txtTotalDeductionAllowable.Text) Then
            ' Chapter VI-A deductions in Schedule TI must equal the allowable total exactly. The
            ' next rule checks the deduction sheet against that same total.
            strVMessage = "ScheduleTI : Deduction Of ChpVIA should be equal to Total Deduction of ScheduleDeduction"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtDeductionChapVIA"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        Dim dbltest As Double = 0.0
        ' Adds column 2 over every filled deduction row. Only a sheet total below the allowable
        ' total fails, so a sheet showing more passes. For example, 100000 against 150000
        ' allowable fails, while 150000 or 180000 passes.
        For c1 As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            dbltest = dbltest + Val(sprDeduction_Sheet1.Cells(c1, 2).Value)
        Next
        If dbltest < Val(txtTotalDeductionAllowable.Text) Then
            strVMessage = "SCHEDULE TI : Deduction u/s Chapter VI-A, Total should be equal to Total of sheet"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 12
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtDeductionChapVIA"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtSchSITotalIncome.Text) <> Val(txtSchdSITotal.Text) Then
            ' The Schedule SI total income carried into Schedule TI must match the schedule's own
            ' total exactly.
            strVMessage = "ScheduleTI : SchSI ToatlIncome should be equal to Total Income of ScheduleSI"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtSchSITotalIncome"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtAgriIncome.Text) <> Val(txtGrossAgri.Text) Then
            ' Agricultural income must equal the gross agricultural figure exactly.
            strVMessage = "ScheduleTI : Agriculture Income should be equal to Gross Agriculture Income of ScheduleEI"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtAgriIncome"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        If Val(txtLossesOfCrYear.Text) <> Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 5).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 6).Value) Then
            ' Carried-forward losses must equal the sum of row 10, columns 2 to 6, of
            ' sprBfCfLosses.
            strVMessage = "ScheduleTI : Lossess Of CarriedForward should be equal to BroughtForward CarriedForward Lossess of ScheduleCFL"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtLossesOfCrYear"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        If Val(txtSplRateTax.Text) <> Val(txtSITAXTotal.Text) Then
            ' Tax at special rates in Schedule TTI must equal the Schedule SI tax total.
            strVMessage = "ScheduleTTI : Special Rate Tax should be equal to Tax Total of ScheduleSI"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtSplRateTax"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtRelief90.Text) <> Val(txtTotIncDTAAppl.Text) Then
            ' The two relief boxes are matched one to one with the two DTAA totals; zero on both
            ' sides passes.
            strVMessage = "ScheduleTTI : Relief90 should be equal to TotalIncome of DTAA Applicable of ScheduleTR"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtRelief90"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtRelief91.Text) <> Val(txtTotIncDTANotAppl.Text) Then
            strVMessage = "ScheduleTTI : Relief91 should be equal to TotalIncome of DTAA Not Applicable of ScheduleTR"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtRelief91"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) <> Val(txtTotalAdvanceTax.Text) Then
            ' Repeats the earlier advance tax comparison with a Schedule TTI message and the same
            ' tag 2.
            strVMessage = "ScheduleTTI : AdvanceTax / SA Tax Paid should be equal to Total AdvanceTax of ScheduleTaxPayment"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtAdvTaxPaid"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        If Val(txtTDSPaid.Text) <> (Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)) Then
            ' Repeats the earlier TDS comparison with a Schedule TTI message.
            strVMessage = "ScheduleTTI : TDS Paid should be equal to Toatl Amount Of TDS of ScheduleTDS16,ScheduleTDS16A,Schedule26QB"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtTDSPaid"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        If Val(txtTotal.Text) = 0 And Val(txtTaxPayableOnTotalIncome.Text) > 0 Then
            ' Flags a return that shows tax payable while total income is zero; a positive total,
            ' or zero tax, passes.
            strVMessage = "Tax computation has been disclosed but Gross Total Income is nil."
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "txtTotal"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        'ITR-2 80G
        For C1 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Rows of the Chapter VI-A sheet are matched on the section text in column 0, and
            ' because of the ElseIf chain only the first matching rule applies to a row. An 80G
            ' row's amount must equal the eligible donation total; rows for other sections go on
            ' to the later branches.
            If sprDeduction_Sheet1.Cells(C1, 0).Text = "80G" Then
                If Val(sprDeduction_Sheet1.Cells(C1, 2).Value) <> Val(txtTotalElgDonation.Text) Then
                    strVMessage = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprValidation_Sheet1.Cells(iRow, 0).Tag = 12
                    sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDeduction"
                    Call WriteErrorFile(iRow, strVMessage)
                    iRow = iRow + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(C1, 0).Text = "80EE" And strAY = "2016-17" Then

                ' 80EE is rejected only when strAY is exactly '2016-17'; other years never reach
                ' this message.
                strVMessage = "Chapter VIA : Deduction 80EE not Applicable from A.Y. 2016-17"
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDeduction"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            ElseIf sprDeduction_Sheet1.Cells(C1, 0).Text = "80CCD1B" And strAY = "2015-16" Then
                ' 80CCD1B is rejected only when strAY is exactly '2015-16'.
                strVMessage = "Chapter VIA : Deduction 80CCD1B  Applicable from A.Y. 2016-17"
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDeduction"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            ElseIf sprDeduction_Sheet1.Cells(C1, 0).Text = "80CCDEmployeeOrSE" And ((Val(txtSalIncome.Text) * 0.1) + 10) < Val(sprDeduction_Sheet1.Cells(C1, 2).Value) Then
                ' The 80CCDEmployeeOrSE limit is 10% of Schedule TI salary plus a margin of 10.
                ' With a salary of 500000 the limit is 50010, so a claim of 50010 passes and 50011
                ' fails.
                strVMessage = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary."
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 12
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprDeduction"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next

        For c1 As Int16 = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            If Mid(sprSchBA_Sheet1.Cells(c1, 0).Text, 5, 1) <> "0" Then
                ' Each Schedule BA row must have '0' as the fifth character of its IFSC in column
                ' 0, plus a bank name and an account number; the IFSC length is not checked here.
                strVMessage = "Please Provide IFSC in Schedule BA Row No. " & c1 + 1
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchBA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprSchBA_Sheet1.Cells(c1, 1).Text = "" Then
                strVMessage = "Please Provide Bank Name in Schedule BA Row No. " & c1 + 1
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchBA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprSchBA_Sheet1.Cells(c1, 2).Text = "" Then
                strVMessage = "Please Provide A/c No in Schedule BA Row No. " & c1 + 1
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchBA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If

        Next
        For C1 = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
            If sprITR2SchdFSI_Sheet1.Cells(C1, 3).Text = "" Then
                ' Every FSI row needs an income head in column 3. Tag 16 groups the FSI and TR
                ' messages.
                strVMessage = "Please select Income head in Schedule FSI Row No. " & c1 + 1
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 16
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchdFSI"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        If (sprITR2SchdFSI_Sheet1.NonEmptyRowCount = 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0) Or (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 And sprITR2SchdTR_Sheet1.NonEmptyRowCount = 0) Then
            ' Schedules FSI and TR must both be empty or both have rows; exactly one of them
            ' having rows fails. For example, two FSI rows with no TR rows raise this message
            ' once, not once per row.
            strVMessage = "FSI: If details of Schedule FSI is present then please provide details of Schedule TR or Vice-versa"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 16
            sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchdFSI"
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If

        'Validation For Schedule FA*****************************************************************************************
        If cboYNOutsideIndia.Text = "Yes" And sprSchITR2FAA_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAB_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAC_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAD_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAE_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAF_Sheet1.NonEmptyRowCount = 0 And sprITR2SchFAG_Sheet1.NonEmptyRowCount = 0 Then
            ' When assets outside India are declared as 'Yes', at least one of the seven FA
            ' tables, A to G, must have a row. The column 1 tag is empty because no single sheet
            ' is at fault.
            strVMessage = "Please enter any one table in Schedule FA"
            sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
            sprValidation_Sheet1.Cells(iRow, 1).Tag = ""
            Call WriteErrorFile(iRow, strVMessage)
            iRow = iRow + 1
        End If
        'Schedule FA-A
        For C1 As Int16 = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1
            ' Schedule FA A rows require columns 1 to 7, 11 and 12; columns 8 to 10 are not
            ' checked. Tag 17 covers every FA table.
            If sprSchITR2FAA_Sheet1.Cells(C1, 1).Text = "" Then
                strVMessage = "SCHEDULE FA A: Enter the Country Code in row No." & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchITR2FAA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(C1, 2).Text = "" Then
                strVMessage = "SCHEDULE FA A: Enter the Bank Name in row No." & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchITR2FAA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(C1, 3).Text = "" Then
                strVMessage = "SCHEDULE FA A: Enter the Address of Bank in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchITR2FAA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(C1, 4).Text = "" Then
                strVMessage = "SCHEDULE FA A: Enter the Name mentioned in the account in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchITR2FAA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(C1, 5).Text = "" Then
                strVMessage = "SCHEDULE FA A: Please select status from drop-down in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchITR2FAA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(C1, 6).Text = "" Then
                strVMessage = "SCHEDULE FA A: Please enter the Account Number in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchITR2FAA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprSchITR2FAA_Sheet1.Cells(C1, 7).Text = "" Then
                strVMessage = "SCHEDULE FA A: Please enter Account Opening Date in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchITR2FAA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If

            'Schedule Of Income
            If sprSchITR2FAA_Sheet1.Cells(C1, 11).Text = "" Then
                ' Columns 11 and 12 record where the income is offered in the return and the item
                ' number, and they are required even when the row's other columns are complete.
                strVMessage = "SCHEDULE FA A: Please enter the schedule where offered in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchITR2FAA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            ''  InCh 12
            If sprSchITR2FAA_Sheet1.Cells(C1, 12).Text = "" Then
                strVMessage = "SCHEDULE FA A: Please enter the item number of schedule in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprSchITR2FAA"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        'Schedule FA-B
        For C1 As Int16 = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1
            ' FA B rows require columns 1, 3 to 6, 9, 11 and 12; columns 2, 7, 8 and 10 are not
            ' checked.
            If sprITR2SchFAB_Sheet1.Cells(C1, 1).Text = "" Then
                strVMessage = "SCHEDULE FA B: Enter the Country Code in row No." & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(C1, 3).Text = "" Then
                strVMessage = "SCHEDULE FA B: Please enter the Name of the Entity in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(C1, 4).Text = "" Then
                strVMessage = "SCHEDULE FA B: Please enter the Address of the Entity in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(C1, 5).Text = "" Then
                strVMessage = "SCHEDULE FA B: Please enter the nature of interest in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(C1, 6).Text = "" Then
                strVMessage = "SCHEDULE FA B: Please enter Holding Date in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If

            'Schedule Of Income
            If sprITR2SchFAB_Sheet1.Cells(C1, 9).Text = "" Then
                strVMessage = "SCHEDULE FA B: Please enter Nature of Income in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAB_Sheet1.Cells(C1, 11).Text = "" Then
                strVMessage = "SCHEDULE FA B: Please enter the Schedule where offered in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            ''  InCh 12
            If sprITR2SchFAB_Sheet1.Cells(C1, 12).Text = "" Then
                strVMessage = "SCHEDULE FA B: Please enter Item number of schedule in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAB"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        'Schedule FA-C
        For C1 As Int16 = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1
            ' FA C rows require columns 1, 3, 4, 7, 9 and 10.
            If sprITR2SchFAC_Sheet1.Cells(C1, 1).Text = "" Then
                strVMessage = "SCHEDULE FA C: Enter the Country Code in row No." & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(C1, 3).Text = "" Then
                strVMessage = "SCHEDULE FA C: Please select Ownership from drop-down in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(C1, 4).Text = "" Then
                strVMessage = "SCHEDULE FA C: Please enter Date of acquisition in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            'Schedule Of Income
            If sprITR2SchFAC_Sheet1.Cells(C1, 7).Text = "" Then
                strVMessage = "SCHEDULE FA C: Please enter the Nature of Income in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAC_Sheet1.Cells(C1, 9).Text = "" Then
                strVMessage = "SCHEDULE FA C: Please enter the Schedule where offered in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            'Schedule of Income

            If sprITR2SchFAC_Sheet1.Cells(C1, 10).Text = "" Then
                strVMessage = "SCHEDULE FA C: Please enter Item number of schedule in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAC"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        'Schedule FA-D
        For C1 As Int16 = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1
            ' FA D rows require columns 1 to 4, 7, 9 and 10.
            If sprITR2SchFAD_Sheet1.Cells(C1, 1).Text = "" Then
                strVMessage = "SCHEDULE FA D: Enter the Country Code in row No." & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(C1, 2).Text = "" Then
                strVMessage = "SCHEDULE FA D: Please enter the Nature of Asset in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(C1, 3).Text = "" Then
                strVMessage = "SCHEDULE FA D: Please select Ownership from drop-down in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(C1, 4).Text = "" Then
                strVMessage = "SCHEDULE FA D: Please enter Date of acquisition in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(C1, 7).Text = "" Then
                strVMessage = "SCHEDULE FA D: Please enter the Nature of Income in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAD_Sheet1.Cells(C1, 9).Text = "" Then
                strVMessage = "SCHEDULE FA D: Please enter the Schedule where offered in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            'Schedule of Income
            If sprITR2SchFAD_Sheet1.Cells(C1, 10).Text = "" Then
                strVMessage = "SCHEDULE FA D: Please enter Item number of schedule in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAD"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        'Schedule FA-E
        For C1 As Int16 = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1
            ' FA E rows require columns 1 to 3, 5, 8 and 9.
            If sprITR2SchFAE_Sheet1.Cells(C1, 1).Text = "" Then
                strVMessage = "SCHEDULE FA E: Please enter the Address of the Institution in row No." & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAE"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(C1, 2).Text = "" Then
                strVMessage = "SCHEDULE FA E: Please enter the Name of the account holder in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAE"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(C1, 3).Text = "" Then
                strVMessage = "SCHEDULE FA E: Please enter the Account Number in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAE"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAE_Sheet1.Cells(C1, 5).Text = "" Then
                strVMessage = "SCHEDULE FA E: Please select an option from drop-down in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAE"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If

            'Schedule Of Income
            If sprITR2SchFAE_Sheet1.Cells(C1, 8).Text = "" Then
                strVMessage = "SCHEDULE FA E: Please enter the Schedule where offered in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAE"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            ''********************** InCh-12
            If sprITR2SchFAE_Sheet1.Cells(C1, 9).Text = "" Then
                strVMessage = "SCHEDULE FA E: Please enter Item number of schedule in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAE"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        'Schedule FA-F
        For C1 As Int16 = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1
            ' FA F rows require columns 1 to 11, 14 and 15; columns 12 and 13 are not checked.
            If sprITR2SchFAF_Sheet1.Cells(C1, 1).Text = "" Then
                strVMessage = "SCHEDULE FA F: Enter the Country Code in row No." & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(C1, 2).Text = "" Then
                strVMessage = "SCHEDULE FA F: Please enter the Name of the trust in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(C1, 3).Text = "" Then
                strVMessage = "SCHEDULE FA F: Please enter the address of the trust in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(C1, 4).Text = "" Then
                strVMessage = "SCHEDULE FA F: Please enter the Name of other trustees in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(C1, 5).Text = "" Then
                strVMessage = "SCHEDULE FA F: Please enter the address of other trustees in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(C1, 6).Text = "" Then
                strVMessage = "SCHEDULE FA F: Please enter the Name of Settlor in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(C1, 7).Text = "" Then
                strVMessage = "SCHEDULE FA F: Please enter the address of Settlor in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(C1, 8).Text = "" Then
                strVMessage = "SCHEDULE FA F: Please enter the Name of Beneficiaries in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(C1, 9).Text = "" Then
                strVMessage = "SCHEDULE FA F: Please enter the address of Beneficiaries in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(C1, 10).Text = "" Then
                strVMessage = "SCHEDULE FA F: Please enter the Date since position held in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(C1, 11).Text = "" Then
                strVMessage = "SCHEDULE FA F: Please select an option from drop-down in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(C1, 14).Text = "" Then
                strVMessage = "SCHEDULE FA F: Please enter the Schedule where offered in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAF_Sheet1.Cells(C1, 15).Text = "" Then
                strVMessage = "SCHEDULE FA F: Please enter Item number of schedule in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAF"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        'Schedule FA-G
        For C1 As Int16 = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1
            ' FA G rows require columns 1 to 3, 5, 6, 8 and 9.
            If sprITR2SchFAG_Sheet1.Cells(C1, 1).Text = "" Then
                strVMessage = "SCHEDULE FA G: Please enter the Country Code in row No." & (C1 + 1).ToString
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAG"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(C1, 2).Text = "" Then
                strVMessage = "SCHEDULE FA G: Please enter the name of person in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAG"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(C1, 3).Text = "" Then
                strVMessage = "SCHEDULE FA G: Please enter the address of person in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAG"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            'Schedule Of Income
            If sprITR2SchFAG_Sheet1.Cells(C1, 5).Text = "" Then
                strVMessage = "SCHEDULE FA G: Please enter the Nature of income in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAG"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(C1, 6).Text = "" Then
                strVMessage = "SCHEDULE FA G: PPlease select an option from drop-down in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAG"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(C1, 8).Text = "" Then
                strVMessage = "SCHEDULE FA G: Please enter the Schedule where offered in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAG"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprITR2SchFAG_Sheet1.Cells(C1, 9).Text = "" Then
                strVMessage = "SCHEDULE FA G: Please enter Item number of schedule in row No." & (C1 + 1)
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 17
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprITR2SchFAG"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next

        'Schedule PTI
        For C1 As Int16 = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            ' Schedule PTI rows need a business name, a PAN of exactly 10 characters and an income
            ' head. Tag 15 is shared with the tax payment rules.
            If sprPTI_Sheet1.Cells(C1, 0).Text = "" Then  ' Business Name check
                strVMessage = "Schedule PTI : Please give the Business Name in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprPTI"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If Len(sprPTI_Sheet1.Cells(C1, 1).Text) <> 10 Then
                strVMessage = "Schedule PTI : Please give the PAN of Business in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprPTI"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprPTI_Sheet1.Cells(C1, 2).Text = "" Then  ' Income Head check
                strVMessage = "Schedule PTI : Select the Income Head in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprPTI"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If

            'Select the section if exempt opted
            If (sprPTI_Sheet1.Cells(C1, 2).Text = "SectionBIncomeExmptDetails" Or sprPTI_Sheet1.Cells(C1, 2).Text = "SectionCIncomeExmptDetails") And sprPTI_Sheet1.Cells(C1, 3).Text = "" Then
                ' A section code in column 3 is required only when the income head is exactly one
                ' of the two exempt-income texts; other heads may leave it blank.
                strVMessage = "Schedule PTI : Give the Section Code in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprPTI"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next

        '    ' Check for the Schedule S and total Amount filled in col 2(chargeable salary) in Schedule TDS1
        Dim dblTotalTDSCh1stCol As Long
        ' Compares Schedule TI salary with the chargeable salary summed from TDS1 column 2, and
        ' only when TDS1 has rows. The running total is declared Long, so under Option Strict Off
        ' each addition is converted to a whole number.
        If sprTDS16_Sheet1.NonEmptyRowCount > 0 Then
            dblTotalTDSCh1stCol = 0
            For c1 As Int16 = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
                dblTotalTDSCh1stCol = dblTotalTDSCh1stCol + Val(sprTDS16_Sheet1.Cells(c1, 2).Value)
            Next
            ' Salary fails when it is below the TDS1 total minus 10% of that total, rounded to
            ' whole units. A TDS1 total of 600000 gives 600000 - 60000 = 540000, so a salary of
            ' 539999 fails and 540000 passes.
            If Val(txtSalIncome.Text) < dblTotalTDSCh1stCol - Math.Round(dblTotalTDSCh1stCol * 0.1, 0) Then
                ' The message embeds both figures and a note about imported TDS amounts. The
                ' column 1 tag is left empty.
                strVMessage = "Amount of salary disclosed in ""Income details/Part BTI"" " & "" & "(" & txtSalIncome.Text & ")" & " is less than 90% of Salary reported in Schedule TDS1. " & "" & "(" & dblTotalTDSCh1stCol.ToString & ")" & " . " & "Note : If you have imported TDS from 26AS then in 26AS it is the Amount Paid and Not the Income Chargeable under head salary for this user are requested to give Income Chargeable under the head Salary as per Form 16 received from employer in Schedule TDS1 - TDS On Salary (Form 16 Details)."
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 15
                sprValidation_Sheet1.Cells(iRow, 1).Tag = ""
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
                ' When salary is positive and TDS1 has exactly one row, the user is offered to
                ' copy the salary into that row's chargeable salary cell. The question interrupts
                ' validation and waits for an answer before the remaining rules run.
                If Val(txtSalIncome.Text) > 0 And sprTDS16_Sheet1.NonEmptyRowCount = 1 Then
                    If MsgBox(strVMessage & " .Do you want to put Salary Income in Schedule Salary TDS " & "'" & "Income chargeable under the head Salaries" & "'", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Accepting overwrites row 0, column 2 of TDS1, but the failure row
                        ' written above stays in the validation sheet, so this run still ends as
                        ' failed; a new validation shows the corrected result.
                        sprTDS16_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
                    End If
                End If
            End If
        End If
        ''**************************************** Validation for Schedule Immovable
        'Schedule AL  ImmovableAsset
        For C1 As Int16 = 0 To sprImmovableAsset_Sheet1.NonEmptyRowCount - 1
            ' Descriptions must be non-empty and at most 25 characters; 26 or more fail.
            If sprImmovableAsset_Sheet1.Cells(C1, 0).Text = "" Or Len(sprImmovableAsset_Sheet1.Cells(C1, 0).Text) > 25 Then
                strVMessage = "Schedule AL : Description should not be blank or less than 25 Character in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprImmovableAsset"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprImmovableAsset_Sheet1.Cells(C1, 1).Text = "" Then
                ' Columns 2 and 3 of the immovable asset row are not checked; columns 1 and 4 to 7
                ' must each be filled.
                strVMessage = "Schedule AL : Flat/ Door/ Block No. in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprImmovableAsset"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprImmovableAsset_Sheet1.Cells(C1, 4).Text = "" Then
                strVMessage = "Schedule AL : Area/ Locality in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprImmovableAsset"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprImmovableAsset_Sheet1.Cells(C1, 5).Text = "" Then
                strVMessage = "Schedule AL : Town/ City/ District in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprImmovableAsset"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprImmovableAsset_Sheet1.Cells(C1, 6).Text = "" Then
                strVMessage = "Schedule AL : State in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprImmovableAsset"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprImmovableAsset_Sheet1.Cells(C1, 7).Text = "" Then
                strVMessage = "Schedule AL : Country in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprImmovableAsset"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If

            ' The PIN code must be exactly 6 characters for immovable assets, unlike the
            ' at-least-6 rule used for addresses earlier.
            If Len(sprImmovableAsset_Sheet1.Cells(C1, 8).Text) <> 6 Then
                strVMessage = "Schedule AL : PIN code in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprImmovableAsset"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next
        ''**********************************************VALIDATION OF AOP SCHEDULE
        'Schedule AL  AOP Details
        For C1 As Int16 = 0 To sprAOPDetails_Sheet1.NonEmptyRowCount - 1
            ' Firm names must be non-empty and at most 50 characters.
            If sprAOPDetails_Sheet1.Cells(C1, 0).Text = "" Or Len(sprAOPDetails_Sheet1.Cells(C1, 0).Text) > 50 Then
                strVMessage = "Schedule AL : NameOfFirm should not be blank or less than 50 Character in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprAOPDetails"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            ' The firm PAN is checked only for a length of 10; ValidatePAN is not called.
            If Len(sprAOPDetails_Sheet1.Cells(C1, 1).Text) <> 10 Then
                strVMessage = "Schedule AL : Pan Of Firm in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprAOPDetails"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprAOPDetails_Sheet1.Cells(C1, 2).Text = "" Then
                strVMessage = "Schedule AL : Flat/ Door/ Block No. in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprAOPDetails"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If

            If sprAOPDetails_Sheet1.Cells(C1, 5).Text = "" Then
                strVMessage = "Schedule AL : Area/ Locality in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprAOPDetails"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprAOPDetails_Sheet1.Cells(C1, 6).Text = "" Then
                strVMessage = "Schedule AL : Town/ City/ District in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprAOPDetails"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprAOPDetails_Sheet1.Cells(C1, 7).Text = "" Then
                strVMessage = "Schedule AL : State in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprAOPDetails"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
            If sprAOPDetails_Sheet1.Cells(C1, 8).Text = "" Then
                strVMessage = "Schedule AL : Country in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprAOPDetails"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If

            ' The PIN must be exactly 6 characters, as for immovable assets. Columns 3 and 4 of
            ' the AOP row are not checked.
            If Len(sprAOPDetails_Sheet1.Cells(C1, 9).Text) <> 6 Then
                strVMessage = "Schedule AL : PIN code in Row No. " & C1 + 1 & ""
                sprValidation_Sheet1.Cells(iRow, 0).Tag = 18
                sprValidation_Sheet1.Cells(iRow, 1).Tag = "sprAOPDetails"
                Call WriteErrorFile(iRow, strVMessage)
                iRow = iRow + 1
            End If
        Next



        ' Validation check End - XML Generation
        '*****************************************************************************************************

        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then
            ' The outcome is decided only here: any non-empty row left in the validation sheet by
            ' the rules above turns tst False.
            tst = False
        End If
        If tst = True And intButton = 0 Then
            ' Validate-only run with no failures: confirm, then run ComputationDetails.
            MsgBox("Data Validation Successfully.")
            ComputationDetails()
        ElseIf tst = False And intButton = 1 Then
            ' Failure after XML generation: the message names filePath, and the user is moved to
            ' tab 19.
            MsgBox("XML file Generated in " & filePath & " but Error found During Validation.", MsgBoxStyle.Critical)
            TabControl1.SelectTab(19)
        ElseIf tst = True And intButton = 1 Then
            'Call All Function if validation is proper
            SchemaValidation("3", filePath)
            ' Clean result after XML generation. SchemaValidation runs on filePath with the
            ' argument '3' first, and the tax payable box is read only after ComputationDetails
            ' has run.
            ComputationDetails()
            ' A positive tax payable still counts as valid, but the user gets a critical-style
            ' warning to confirm the payment details; otherwise an information box is shown.
            If Val(txtTaxPayable.Text) > 0 Then
                MsgBox("XML File is a valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & vbCrLf & "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical)
            Else
                MsgBox("XML File Genarated is a Valid XML File." & vbCrLf & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information)
            End If
            If blnNonAck = False Then
                ' When blnNonAck is False, the acknowledgement click handler is called directly
                ' with Nothing as both sender and event arguments, so that handler cannot rely on
                ' either.
                Call PicNonEReturnAckno_Click(Nothing, Nothing)
            End If
        Else
            ' Reached after a failed validate-only run and for any intButton other than 0 or 1. It
            ' only moves to tab 19, with no message box.
            TabControl1.SelectTab(19)
        End If
    End Sub
End Class
