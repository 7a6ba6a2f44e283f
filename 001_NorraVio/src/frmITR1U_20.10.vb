' Checks the income tax return data entered on this form, either before or after its XML file is
' produced. A fixed sequence of checks reads the form's text boxes, combo boxes and spreadsheet
' grids. Each failed check writes one entry through WriteErrorFile at the shared row counter
' intRow, then tags that row of the validation sheet with a numeric code and the name of the
' control or grid involved. No check ends the run early, so one pass collects every message. The
' result is read from whether the validation sheet holds any non-empty rows, and intButton then
' picks the follow-up: a confirmation, XML validation plus computation, or tab 11.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox
Imports System.IO
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.Model

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Xml

Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intButton picks what follows the checks. With 0 and no errors, it shows a confirmation and
    ''' runs ComputationDetails. With 1, the messages report an XML file already written to
    ''' filePath; on success it goes on to XMLValidation, ComputationDetails and the acknowledgement
    ''' steps. Every other case ends by selecting tab 11 of ITRTab: a failed run with 0, or any
    ''' other intButton value. dtAssesseeInfo must already hold at least one row, because the first
    ''' check reads Rows(0).
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal intButton As Int16)
        ' Starts as passed and changes only once, after all checks, based on the validation
        ' sheet's content. No individual check sets it, so adding a check only needs to write a
        ' row.
        Dim flgValidation As Boolean = True
        Dim strError As String
        ' Index of the next free validation row. Each failure writes at this index and then adds
        ' one, so messages appear in the order the checks run, and the 1-based row numbers inside
        ' messages refer to the source grids, not to this sheet.
        Dim intRow As Integer

        ' Wipes the previous run's entries before the sheet is resized. Without it, old messages
        ' would stay and make the non-empty test at the end fail a run that has no new errors.
        sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount, False)
        ' Fixed at 50 rows and 2 columns. For every message, the Tag of column 0 gets a numeric
        ' code and the Tag of column 1 gets the name of the form control or grid the message
        ' refers to.
        sprValidation_Sheet1.RowCount = 50
        sprValidation_Sheet1.ColumnCount = 2
        intRow = 0

        ' Only a warning. The message box is shown but nothing is written to the validation sheet,
        ' so this condition alone never fails the run. Any value other than exactly No, blank
        ' included, triggers it. An empty dtAssesseeInfo raises an exception here, before any
        ' check runs.
        If dtAssesseeInfo.Rows(0).Item("AssDirector").ToString <> "No" Then
            System.Windows.Forms.MessageBox.Show("'This ITR is not Applicable for an Assessee either Director in a company or has invested in unlisted equity shares.'" & vbCrLf & " For Update, please Go to Assessee Index (Main Screen) and click on 'Update All Assessee' link after that select Yes/No in last column.")
        End If

        ' Exact string comparison, so a blank or any other status adds an error with code 0. The
        ' row is tagged with txtLastName rather than with a residential-status control.
        If dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString <> "Resident" Then
            strError = "PERSONAL INFORMATION : ITR applicable only for Resident."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLastName"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' The required-field checks that follow compare Text with String.Empty. Text made only of
        ' spaces therefore passes them, and each blank field adds its own row with code 0.
        If txtLastName.Text = String.Empty Then
            strError = "PERSONAL INFORMATION : Last Name or Surname should not be blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtLastName"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If txtPAN.Text = String.Empty Then
            strError = "Part A Personal Information  --  PAN should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtPAN"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If txtAddress1.Text = String.Empty Then
            strError = "Part A Personal Information  --  Flat/Door/Block No. should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAddress1"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If txtAddress4.Text = String.Empty Then
            strError = "Part A Personal Information  --  Area or Locality should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAddress4"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If txtCity.Text = String.Empty Then
            strError = "Part A Personal Information  --  Town/City/District should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtCity"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If cboState.Text = String.Empty Then
            strError = "Part A Personal Information  --  State should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboState"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If txtPIN.Text = String.Empty Then
            strError = "Part A Personal Information  --  PIN should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtPIN"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If txtMobileNo1.Text = String.Empty Then
            strError = "Part A Personal Information  --  Mobile No. should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtMobileNo1"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If txtEmail.Text = String.Empty Then
            strError = "Part A Personal Information  --  Email-id should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtEmail"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Any text that IsDate cannot read as a date fails, including empty text and an impossible
        ' day such as the 31st of a 30-day month.
        If IsDate(mskDOB.Text) = False Then
            strError = "Part A Personal Information  --  Date of Birth should be valid date"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "mskDOB"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' A blank category fails here, and the next check reads the same combo, so a blank
        ' category never also triggers the NA rule.
        If cboEmployerCategory.Text = String.Empty Then
            strError = "Part A Personal Information  --  Employer Category should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboEmployerCategory"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' VB's And evaluates both sides. Any professional tax amount above zero is flagged when
        ' the category is NA. Val gives 0 for blank text, so leaving the amount empty passes.
        If cboEmployerCategory.Text = "NA" And Val(txtSal16iiiDed.Text) > 0 Then
            strError = "Professional Tax not Applicable for Employer Category 'NA'."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboEmployerCategory"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If cboReturnCode.Text = String.Empty Then
            strError = "Part A Filling Status  --  Return File Section should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboReturnCode"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If cboReturnType.Text = String.Empty Then
            strError = "Part A Filling Status  --  Return Type should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboReturnType"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' A revised-return code needs two things, and each missing one adds its own row. The
        ' original acknowledgement number must not be empty; Trim makes a spaces-only number count
        ' as empty. The original filing date must be text that IsDate accepts.
        If cboReturnCode.Text = "17-Revised u/s 139(5)" Then
            If Trim(txtAcknowNo.Text) = "" Then
                strError = "Part A Personal Information - Enter Original Return File Acknowledgement no in case of Revised Return."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtAcknowNo"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If IsDate(txtRetDate.Text) = False Then
                strError = "Part A Personal Information - Enter Original Return File Date in case of Revised Return."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtRetDate"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        End If

        ' Independent of the block above: whatever the acknowledgement fields hold, an Original
        ' return type cannot be paired with the revised-return code.
        If cboReturnType.Text = "Original" And cboReturnCode.Text = "17-Revised u/s 139(5)" Then
            strError = "Part A Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboReturnType"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If


        ' Only totals strictly above 500000 are flagged, and only when txt87A holds a positive
        ' amount. For example, income 500001 with a rebate of 12500 fails, while 500000 with the
        ' same rebate passes. This is one of the checks coded 2.
        If Val(txtTotalIncome.Text) > 500000 And Val(txt87A.Text) > 0 Then
            strError = "Assessee's total income is greater than Rs 500000/-, hence assessee cannot claim Rebate u/s 87A. Please refer section 87A of Income tax act, 1961"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtTotalIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' An unanswered seventh-proviso question adds a row. The answer itself is not checked
        ' further here.
        If cboSevenProvo.Text = "" Then
            strError = "General Info - Are you filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboSevenProvo"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' The deposit, travel and electricity checks are all nested under cboElectric being Yes.
        ' With No or a blank answer, none of them runs, whatever the other two combos hold.
        If cboElectric.Text = "Yes" Then
            If cboDiposited1Crore.Text = "" Or cboTravelExpenses.Text = "" Or cboElectric.Text = "" Then
                strError = "General Info - Select Yes/No in deposited amount exceeding Rs. 1 / travel to a foreign country / consumption of electricity during the previous year?"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboElectric"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            ' A Yes answer must be backed by an amount of at least 10000000. For example, Yes with
            ' 9500000 in txtDiposited1Crore is flagged and 10000000 passes. The row is tagged with
            ' cboElectric.
            If cboDiposited1Crore.Text = "Yes" And Val(txtDiposited1Crore.Text) < 10000000 Then
                strError = "General Info - deposited amount exceeding Rs. 1 crore."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboElectric"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' A Yes answer on foreign travel needs at least 200000 in txtTravelExpenses. For
            ' example, 199999 is flagged and 200000 passes.
            If cboTravelExpenses.Text = "Yes" And Val(txtTravelExpenses.Text) < 200000 Then
                strError = "General Info - travel to a foreign country exceeding Rs. 2 Lakh."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboTravelExpenses"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' A Yes answer on electricity needs at least 100000 in txtElectric. Blank text reads
            ' as 0 and is flagged.
            If cboElectric.Text = "Yes" And Val(txtElectric.Text) < 100000 Then
                strError = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtElectric"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        End If

        Dim intCount As Integer
        Dim intControlRow As Int16
        Dim DblAmount As Double
        DblAmount = 0
        ' Walks rows 0 through NonEmptyRowCount - 1. It adds each row's column 2 amount to
        ' DblAmount and requires an item in column 0. With no rows the loop is skipped and the sum
        ' stays 0.
        For intControlRow = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1

            DblAmount = DblAmount + Val(sprSalAllowance_Sheet1.Cells(intControlRow, 2).Value)
            If sprSalAllowance_Sheet1.Cells(intControlRow, 0).Text = "" Then
                strError = "Salary Detail: Select item from list in salary allowances in row no. " & (intControlRow + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalAllowance"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' The text box must equal the grid total exactly, since the comparison is on Doubles. For
        ' example, rows of 20000 and 5000 need txtSalAllow to read 25000. An empty grid means
        ' txtSalAllow must be 0 or blank.
        If Val(txtSalAllow.Text) <> DblAmount Then
            strError = "Salary Detail: Salary allowances total Should be same as Total column."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSalAllowance"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If


        ' Any positive 16(ii) amount is flagged when the category is exactly Others. The other
        ' categories are not tested here.
        If Val(txtSal16iiDed.Text) > 0 And cboEmployerCategory.Text = "Others" Then
            strError = "Salary Detail: Deduction claimed under section 16 cannot be more than Rs.5000 in case of assessee is not a government or a PSU employee."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSal16iiDed"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Pensioners may not claim 16(iii) professional tax. Any positive amount adds a row coded
        ' 1.
        If cboEmployerCategory.Text = "Pensioners" And Val(txtSal16iiiDed.Text) > 0 Then
            strError = "Salary Detail: Professional tax u/s 16(iii) will not be allowed for Pensioners"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtSalDed"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Municipal tax claimed with zero rent is flagged. Blank rent reads as 0 through Val, so
        ' it counts as zero.
        If Val(txtHPMuncipal.Text) > 0 And Val(txtHPRent.Text) = 0 Then
            strError = "House Property: Gross rent received/ receivable/ letable value is zero or null and assessee is claiming municipal tax."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtHPMuncipal"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' A Let Out property must show non-zero rent. Negative rent is not zero and passes this
        ' test.
        If Val(txtHPRent.Text) = 0 And cboHPType.Text = "Let Out" Then
            strError = "House Property: If house property type let out then annual lettable value should be greater than."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtHPRent"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Loss cap for property not marked Let Out, blank type included. Income below -200000 is
        ' flagged, so -200001 fails and exactly -200000 passes. This check is coded 2.
        If Val(txtHouseIncome.Text) < (-200000) And cboHPType.Text <> "Let Out" Then
            strError = "House Property is Self occupied,loss from HP is more then 2 lakhs."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtHouseIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Tests SelectedIndex, not Text. Once rent or municipal tax is non-zero, any choice other
        ' than the combo's first item is flagged, and so is no selection at all (index -1).
        If cboHPType.SelectedIndex <> 0 And (Val(txtHPRent.Text) <> 0 Or Val(txtHPMuncipal.Text) <> 0) Then
            strError = "If Rent receive or muncipal tax paid then select House Property is let out. "
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboHPType"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' A blank type with non-zero rent, annual value or interest adds this row. When there is
        ' no selection and rent is non-zero, the previous check also fires, so the same omission
        ' can produce two rows.
        If cboHPType.Text = "" And (Val(txtHPRent.Text) <> 0 Or Val(txtHPAnnu.Text) <> 0 Or Val(txtHpInterest.Text) <> 0) Then

            strError = " Please select type of House Property."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboHPType"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' DblAmount is reset and reused for the other-sources grid. Same pattern as the salary
        ' allowances: sum column 2, and require an item in column 0 on every row.
        DblAmount = 0
        For intControlRow = 0 To sprOS_Sheet1.NonEmptyRowCount - 1

            DblAmount = DblAmount + Val(sprOS_Sheet1.Cells(intControlRow, 2).Value)
            If sprOS_Sheet1.Cells(intControlRow, 0).Text = "" Then
                strError = "Other Sources : Select Item from list in row no. " & (intControlRow + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprOS"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' The check expects txtOtherIncome to equal the grid total minus txtDed57iia. For example,
        ' a grid total of 60000 with 15000 in txtDed57iia needs txtOtherIncome to be 45000.
        If Val(txtOtherIncome.Text) <> DblAmount - Val(txtDed57iia.Text) Then
            strError = "Other Sources : Total should be same as sheet total."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprOS"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' DblAmount is reused here as a flag, not a sum. It stays 0 unless some bank row marks
        ' column 3 as Yes, and it is tested after the loop.
        DblAmount = 0
        ' An empty bank grid adds this row. Because the flag then stays 0, the refund-account row
        ' after the loop is added as well.
        If sprSchBA_Sheet1.NonEmptyRowCount = 0 Then
            strError = "Please Provide Bank Details."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchBA"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        Else
            For intControlRow = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
                ' The IFSC checks form one ElseIf chain, so a row gets at most one IFSC message.
                ' The order is: blank, then a length other than 11, then a fifth character that is
                ' not 0 (Mid counts from 1). An 11-character code whose fifth character is 0
                ' passes all three.
                If sprSchBA_Sheet1.Cells(intControlRow, 0).Text = "" Then
                    strError = "Please Provide IFSC in Bank Detail Row No. " & (intControlRow + 1).ToString
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchBA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                ElseIf (Len(sprSchBA_Sheet1.Cells(intControlRow, 0).Text) <> 11) Then
                    strError = "Please Provide IFSC 11 Character in Bank Detail Row No. " & (intControlRow + 1).ToString
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchBA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                ElseIf (Mid(sprSchBA_Sheet1.Cells(intControlRow, 0).Text, 5, 1) <> "0") Then
                    strError = "Please Provide IFSC Code fifth character should be Zero in Bank Detail Row No " & (intControlRow + 1).ToString
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchBA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If

                ' Bank name, account number and the refund-account choice are each checked on
                ' their own. One incomplete row can therefore add up to three more messages after
                ' its IFSC message.
                If sprSchBA_Sheet1.Cells(intControlRow, 1).Text = "" Then
                    strError = "Please Provide Bank Name in Bank Detail Row No. " & (intControlRow + 1).ToString
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchBA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprSchBA_Sheet1.Cells(intControlRow, 2).Text = "" Then
                    strError = "Please Provide A/c No in Bank Detail Row No. " & (intControlRow + 1).ToString
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchBA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If sprSchBA_Sheet1.Cells(intControlRow, 3).Text = "" Then
                    strError = "Please Provide Select Account for Refund Credit Bank Detail Row No. " & (intControlRow + 1).ToString
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchBA"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                ' Only an exact Yes sets the flag. One such row is enough, and further Yes rows
                ' change nothing.
                If sprSchBA_Sheet1.Cells(intControlRow, 3).Text = "Yes" Then
                    DblAmount = 1
                End If

            Next
        End If
        ' At least one bank row must be marked for refund credit. This holds whatever else the
        ' bank grid contains.
        If DblAmount = 0 Then
            strError = "Please Provide Select Account for Refund Credit Bank Detail"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchBA"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ''Income Details

        If Val(txtGrossTotalIncome.Text) <> Val(txtSalIncome.Text) + Val(txtHouseIncome.Text) + Val(txtOtherIncome.Text) Then
            strError = "Gross Total Income is not equal to the Total of Incomes from Salary, House Property & Other Sources."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtGrossTotalIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' TDS paid must equal the salary TDS, non-salary TDS and 26QC totals combined. Each of
        ' those three text boxes is also checked against its own grid further down, so one wrong
        ' grid row can produce messages in more than one place.
        If Val(txtTDSPaid.Text) <> Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text) Then
            strError = "Total TDS Paid should be equal to Schedule TDS."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtTDSPaid"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' The taxes-paid total must equal advance tax plus self-assessment tax. The same total is
        ' compared later with the tax payment grid's column 4 sum, which ties the two text boxes
        ' to that grid.
        If Val(txtTotAdvTxAmt.Text) <> Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) Then

            strError = "Taxes Paid  --  Total of Adv.Tax and SATax in  should be equal to Total of Amount of Taxpayment"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtTotAdvTxAmt"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If Val(txtTDSPaid.Text) <> Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text) Then
            strError = "Taxes Paid  --  Total of TDS   should be equal to Total of Amount of TDS16A, TDS16AB and TDS26QC"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtTDSPaid"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        DblAmount = 0
        ' Salary TDS grid: column 0 (TAN) and column 1 (employer name) must be filled, and column
        ' 3 is summed for comparison with txtTotTaxDeductedFrmSal. Every message here is coded 4.
        For intCount = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
            If sprTDS16AB_Sheet1.Cells(intCount, 0).Text = String.Empty Then
                strError = "TDS-Row(" & (intCount + 1).ToString & ")  --  TAN of Employer should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16AB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If sprTDS16AB_Sheet1.Cells(intCount, 1).Text = String.Empty Then
                strError = "TDS-Row(" & (intCount + 1).ToString & ")  --  Name of Employer should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16AB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            DblAmount = DblAmount + Val(sprTDS16AB_Sheet1.Cells(intCount, 3).Value)
        Next

        ' An empty grid sums to 0, so txtTotTaxDeductedFrmSal must then be 0 or blank.
        If DblAmount <> Val(txtTotTaxDeductedFrmSal.Text) Then
            strError = "Schedule TDS1: Salary TDS should be same as Sheet total."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16AB"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        DblAmount = 0
        ' Non-salary TDS grid. Column 2 is the amount subject to deduction, column 4 the amount
        ' deducted and column 5 the amount claimed this year. Column 5 is what gets summed.
        For intCount = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            ' This is a length test, not only a blank test. Any TAN that is not exactly 10
            ' characters is flagged, blank included.
            If Len(sprTDS16A_Sheet1.Cells(intCount, 0).Text) <> 10 Then
                strError = "TDS-Row(" & (intCount + 1).ToString & ")  --  TAN of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If sprTDS16A_Sheet1.Cells(intCount, 1).Text = String.Empty Then
                strError = "TDS-Row(" & (intCount + 1).ToString & ")  --  Name of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If Val(sprTDS16A_Sheet1.Cells(intCount, 2).Value) < 0 Then
                strError = "Non-salary TDS-Row(" & (intCount + 1).ToString & ")  --  Negative Amount no allowed"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            ' The default year in the message is the first four characters of TPITRMod1.strAY,
            ' read with Val, minus one. For example, if strAY begins with 2021, the message names
            ' 2020.
            If sprTDS16A_Sheet1.Cells(intCount, 3).Text = "" Then
                strError = "TDS-Row(" & (intCount + 1).ToString & ")  --  Enter Financial Year in which TDS deducted.Default is." & (Val(Microsoft.VisualBasic.Left(TPITRMod1.strAY, 4)) - 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            ' For example, 40000 subject to deduction with 4000 deducted passes, while 3000 with
            ' 4000 deducted is flagged.
            If (Val(sprTDS16A_Sheet1.Cells(intCount, 2).Value) < Val(sprTDS16A_Sheet1.Cells(intCount, 4).Value)) Then
                strError = "TDS-Row(" & (intCount + 1).ToString & ")  --  Amount which is subject to tax deduction should not be less than the amount of the deduction"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' Deducted and claimed must be equal on every row, so a partly claimed deduction in
            ' this grid fails validation.
            If Val(sprTDS16A_Sheet1.Cells(intCount, 4).Value) <> Val(sprTDS16A_Sheet1.Cells(intCount, 5).Value) Then
                strError = "Schedule TDS2: Total Tax Deducted and Claimed for this year should be same in Row No." & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            DblAmount = DblAmount + Val(sprTDS16A_Sheet1.Cells(intCount, 5).Value)
        Next

        ' The column 5 total must match txtTotAmtClaimed exactly, which also feeds the TDS-paid
        ' sum checked above.
        If DblAmount <> Val(txtTotAmtClaimed.Text) Then
            strError = "Schedule TDS2: TDS should be same as Sheet total."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If


        DblAmount = 0
        ' 26QC grid. The tenant PAN in column 0 must be exactly 10 characters and the tenant name
        ' sits in column 2. The negative test reads column 3, the year is in column 4, and
        ' deducted and claimed amounts are in columns 5 and 6.
        For intCount = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1

            If Len(sprTDS26QC_Sheet1.Cells(intCount, 0).Text) <> 10 Then
                strError = "TDS-Row(" & (intCount + 1).ToString & ")  --  PAN of Tenant should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS26QC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprTDS26QC_Sheet1.Cells(intCount, 2).Text = String.Empty Then
                strError = "TDS-Row(" & (intCount + 1).ToString & ")  --  Name of Tenant should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS26QC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If Val(sprTDS26QC_Sheet1.Cells(intCount, 3).Value) < 0 Then
                strError = "TDs from 26QC -Row(" & (intCount + 1).ToString & ")  --  Negative Amount no allowed"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS26QC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If sprTDS26QC_Sheet1.Cells(intCount, 4).Text = "" Then
                strError = "TDS26QC - Row(" & (intCount + 1).ToString & ")  --  Enter Financial Year in which TDS deducted.Default is." & (Val(Microsoft.VisualBasic.Left(TPITRMod1.strAY, 4)) - 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS26QC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            ' Deducted must equal claimed on each row. Column 6 is the one summed against
            ' txtTDS26QC after the loop.
            If Val(sprTDS26QC_Sheet1.Cells(intCount, 5).Value) <> Val(sprTDS26QC_Sheet1.Cells(intCount, 6).Value) Then
                strError = "Schedule TDS3: Total Tax Deducted and Claimed for this year should be same in Row No." & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            DblAmount = DblAmount + Val(sprTDS26QC_Sheet1.Cells(intCount, 6).Value)
        Next
        If DblAmount <> Val(txtTDS26QC.Text) Then
            strError = "Schedule TDS3: TDS should be same as Sheet total."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTDS16A"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' TCS grid: only per-row checks are made. No column here is totalled or compared with a
        ' text box.
        For intCount = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            If Len(sprTCS_Sheet1.Cells(intCount, 0).Text) <> 10 Then
                strError = "TCS-Row(" & (intCount + 1).ToString & ")  --  TAN of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTCS"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprTCS_Sheet1.Cells(intCount, 1).Text = String.Empty Then
                strError = "TCS-Row(" & (intCount + 1).ToString & ")  --  Name of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTCS"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If Val(sprTCS_Sheet1.Cells(intCount, 2).Value) < Val(sprTCS_Sheet1.Cells(intCount, 2).Value) Then
                strError = "TCS-Row(" & (intCount + 1).ToString & ")  --  Amount which is subject to Tax Collection should not be less than the amount of the Tax Collected"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTCS"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The year in column 3 only has to be non-blank. Its format is not checked here.
            If sprTCS_Sheet1.Cells(intCount, 3).Text = String.Empty Then
                strError = "TCS-Row(" & (intCount + 1).ToString & ")  --  Tax Collected Year in YYYY format (4 character og Financial Year)"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTCS"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        DblAmount = 0
        ' Tax payment grid. Column 1 (BSR code) must be exactly 7 characters, column 2 (date) must
        ' be non-blank, and column 3 (challan serial) must be 1 to 5 characters. Column 0 is not
        ' checked.
        For intCount = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
            If Len(sprTxPayment_Sheet1.Cells(intCount, 1).Text) <> 7 Then
                strError = "Tax Payments-Row(" & (intCount + 1).ToString & ")  --  BSR Code should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTxPayment"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprTxPayment_Sheet1.Cells(intCount, 2).Text = "" Then
                strError = "Tax Payments-Row(" & (intCount + 1).ToString & ")  --  Date of Credit should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTxPayment"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' Blank and over-long serials share one message. For example, 00123 passes and 001234
            ' fails.
            If sprTxPayment_Sheet1.Cells(intCount, 3).Text = "" Or sprTxPayment_Sheet1.Cells(intCount, 3).Text.Length > 5 Then
                strError = "Tax Payments-Row(" & (intCount + 1).ToString & ")  --  Challan Sr. No. should not be Blank or upto 5 Character only."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTxPayment"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The column 4 amounts are summed and must equal txtTotAdvTxAmt, which was already
            ' required to equal advance plus self-assessment tax.
            DblAmount = DblAmount + Val(sprTxPayment_Sheet1.Cells(intCount, 4).Value)
        Next
        ' An empty payment grid sums to 0, so txtTotAdvTxAmt must then be 0 or blank.
        If Val(txtTotAdvTxAmt.Text) <> DblAmount Then
            strError = "Tax Payments- Sheet total should be same as total."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 4
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprTxPayment"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ''Deductions Checking

        ''Schedule 80GGA
        Dim intControlrow1 As Int16
        ' 80GGA grid: all seven columns, 0 to 6, must be filled on every row. Each blank cell adds
        ' its own message, coded 7, with the 1-based row number.
        For intControlrow1 = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1

            If spr80GGA_Sheet1.Cells(intControlrow1, 0).Text = "" Then
                strError = "Schedule 80GGA: Select clause in row no." & (intControlrow1 + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GGA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GGA_Sheet1.Cells(intControlrow1, 1).Text = "" Then
                strError = "Schedule 80GGA: enter Donee name in row no." & (intControlrow1 + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GGA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GGA_Sheet1.Cells(intControlrow1, 2).Text = "" Then
                strError = "Schedule 80GGA: enter Address in row no." & (intControlrow1 + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GGA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GGA_Sheet1.Cells(intControlrow1, 3).Text = "" Then
                strError = "Schedule 80GGA: enter city/Town/District in row no." & (intControlrow1 + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GGA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GGA_Sheet1.Cells(intControlrow1, 4).Text = "" Then
                strError = "Schedule 80GGA: select state in row no." & (intControlrow1 + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GGA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GGA_Sheet1.Cells(intControlrow1, 5).Text = "" Then
                strError = "Schedule 80GGA: Pin in row no." & (intControlrow1 + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GGA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GGA_Sheet1.Cells(intControlrow1, 6).Text = "" Then
                strError = "Schedule 80GGA: enter PAN in row no." & (intControlrow1 + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GGA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

        Next
        'Schedule 80G 100% without qualifying limit.
        For intCount = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' The four 80G grids that follow (spr80GA to spr80GD) share one layout. Name, address,
            ' city, state, PIN and PAN sit in columns 0 to 5, and all are required. Every message
            ' is coded 6.
            If (spr80GA_Sheet1.Cells(intCount, 0).Text = String.Empty) Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If spr80GA_Sheet1.Cells(intCount, 1).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GA_Sheet1.Cells(intCount, 2).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If spr80GA_Sheet1.Cells(intCount, 3).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If spr80GA_Sheet1.Cells(intCount, 4).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If spr80GA_Sheet1.Cells(intCount, 5).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            ' The donee PAN is compared with txtVerificationPAN as plain text, including case and
            ' spaces. When both are blank they are equal, so this row is added alongside the
            ' blank-PAN row.
            If txtVerificationPAN.Text = spr80GA_Sheet1.Cells(intCount, 5).Text Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- Donee PAN should not be same as Assessee PAN"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GA"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next


        ' Same six required columns and the same PAN comparison, applied to spr80GB.
        For intCount = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            If spr80GB_Sheet1.Cells(intCount, 0).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GB_Sheet1.Cells(intCount, 1).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GB_Sheet1.Cells(intCount, 2).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GB_Sheet1.Cells(intCount, 3).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GB_Sheet1.Cells(intCount, 4).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GB_Sheet1.Cells(intCount, 5).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If txtVerificationPAN.Text = spr80GB_Sheet1.Cells(intCount, 5).Text Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- Donee PAN should not be same as Assessee PAN"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GB"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        ' Same checks again, applied to spr80GC.
        For intCount = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            If spr80GC_Sheet1.Cells(intCount, 0).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intCount + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If spr80GC_Sheet1.Cells(intCount, 1).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intCount + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If spr80GC_Sheet1.Cells(intCount, 2).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intCount + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GC_Sheet1.Cells(intCount, 3).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intCount + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GC_Sheet1.Cells(intCount, 4).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intCount + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GC_Sheet1.Cells(intCount, 5).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intCount + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If txtVerificationPAN.Text = spr80GC_Sheet1.Cells(intCount, 5).Text Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- Donee PAN should not be same as Assessee PAN"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GC"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        ' Same checks again, applied to spr80GD.
        For intCount = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            If spr80GD_Sheet1.Cells(intCount, 0).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intCount + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GD_Sheet1.Cells(intCount, 1).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intCount + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            If spr80GD_Sheet1.Cells(intCount, 2).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intCount + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GD_Sheet1.Cells(intCount, 3).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intCount + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GD_Sheet1.Cells(intCount, 4).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intCount + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If spr80GD_Sheet1.Cells(intCount, 5).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intCount + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If txtVerificationPAN.Text = spr80GD_Sheet1.Cells(intCount, 5).Text Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intCount + 1).ToString & ") -- Donee PAN should not be same as Assessee PAN"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

        Next
        ' Cash donation limits. More than 2000 for 80G adds a row, and exactly 2000 passes.
        If Val(txtTotalCashDonat80G.Text) > 2000 Then
            strError = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        ' More than 10000 in cash for 80GGA adds a row, and exactly 10000 passes.
        If Val(txt80GGACash.Text) > 10000 Then
            strError = "Deduction u/s 80GGA is not allowed for donation made in cash above Rs. 10,000/-."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "spr80GD"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' The Schedule DI question must be answered. Yes needs at least one DI row and a Chapter
        ' VIA total not below the DI eligible total. No forbids any DI row.
        If cboDepPayInvClmUndDednVIA.Text = "" Then
            strError = "Deduction : Whether, you have made any investment/ deposit/ payments between 01.04.2020 to 30.06.2020 for the purpose of claiming any deduction under Part B of Chapter VIA?"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboDepPayInvClmUndDednVIA"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        If cboDepPayInvClmUndDednVIA.Text = "Yes" And sprSchDI_Sheet1.NonEmptyRowCount = 0 Then
            strError = "Deduction : You have made any investment between 01.04.2020 to 30.06.2020 and Schedule DI not Filled."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchDI"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If


        ' For example, Yes with a DI eligible total of 150000 and a txtTotalDeduction of 120000 is
        ' flagged, while 150000 or more passes.
        If cboDepPayInvClmUndDednVIA.Text = "Yes" And Val(txtTotalDeduction.Text) < Val(txtEligibleAmountDedTotal.Text) Then
            strError = "Deduction : Deduction Allowable in Chapter VIA. should be Same as Schedule DI."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchDI"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If cboDepPayInvClmUndDednVIA.Text = "No" And sprSchDI_Sheet1.NonEmptyRowCount > 0 Then
            strError = "Deduction : You have not made any investment between 01.04.2020 to 30.06.2020 and Filled Schedule DI."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchDI"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Counts Chapter VIA rows that validly claim 80TTA or 80TTB with a positive amount. Two or
        ' more such rows add an error after the loop.
        Dim intTTA As Int16 = 0

        ' DblAmount is reset once more and becomes the savings-interest total used by the 80TTA
        ' test.
        DblAmount = 0
        Dim intRowCount As Int16

        Dim DblAmtOfInter As Double = 0
        Dim DblDedAmount As Double
        Dim DblAmount1 As Double

        ' Pre-pass over the other-source rows, matching item text exactly. Savings interest goes
        ' into both DblAmount and DblAmtOfInter, while deposit interest goes only into
        ' DblAmtOfInter. For example, savings 8000 and deposit 30000 give 8000 and 38000.
        For intRowCount = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            If sprOS_Sheet1.Cells(intRowCount, 0).Text = "Interest from Saving Account" Then
                DblAmount += Val(sprOS_Sheet1.Cells(intRowCount, 2).Value)
                DblAmtOfInter += Val(sprOS_Sheet1.Cells(intRowCount, 2).Value)
            ElseIf sprOS_Sheet1.Cells(intRowCount, 0).Text = "Interest from Deposit(Bank/Post Office/Cooperative Society)" Then
                DblAmtOfInter += Val(sprOS_Sheet1.Cells(intRowCount, 2).Value)
            End If
        Next

        ' One pass over the Chapter VIA grid, with the section in column 0 and the claimed amount
        ' in column 2. 80D has its own If. The other sections form one ElseIf chain, so a row
        ' meets at most one of those branches.
        For intCount = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intCount, 0).Text = "" Then
                strError = "Deduction Chapter VIA : Please select section in row no. " & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80D" Then
                ' A claim above the 80D schedule's eligible amount is flagged. Any positive claim
                ' also needs both senior-citizen combos answered.
                If Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) > Val(txtEligibleAmountOfDedn.Text) Then
                    strError = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
                If Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) > 0 Then
                    If cboSeniorCitizenFlag.Text = "" Or cboParentsSeniorCitizenFlag.Text = "" Then
                        strError = "Schedule 80D : Please select Yes/No."
                        sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                        sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                        WriteErrorFile(intRow, strError)
                        intRow = intRow + 1
                    End If
                End If
            End If

            ''80G
            If sprDeduction_Sheet1.Cells(intCount, 0).Text = "80G" Then
                ' Flags claims above the 80G schedule's eligible total. The extra test means zero
                ' or negative claims always pass.
                If Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) > Val(txtTotEligibleDonat80G.Text) And Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) > 0 Then
                    strError = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 6
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intCount, 0).Text = "80GGA" Then
                ' 80GGA must equal its schedule exactly, so a claim below the eligible amount is
                ' flagged too.
                If Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) <> Val(txt80GGAEligibleDon.Text) Then
                    strError = "Schedule 80GGA : Deduction 80GGA Amount in Chalp-VIA and Schedule 80GGA is not matching. Please check whether you have given 80GGA Details or not"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 7
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If

            ElseIf sprDeduction_Sheet1.Cells(intCount, 0).Text = "80CCDEmployeeOrSE" And (Val(txtSal.Text) * (10 / 100)) + 10 < Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) Then
                ' The limit is 10% of txtSal plus a tolerance of 10. For example, a salary of
                ' 500000 allows up to 50010, and 50011 is flagged.
                If (Val(txtSal.Text) * (10 / 100)) + 10 < Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) Then
                    strError = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intCount, 0).Text = "80CCDEmployer" And cboEmployerCategory.Text = "Central Government" Then
                ' For a Central Government employer, the employer contribution gets 14% of txtSal
                ' plus 10. For example, a salary of 500000 allows up to 70010.
                If (Val(txtSal.Text) * (14 / 100)) + 10 < Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) Then
                    strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer"
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intCount, 0).Text = "80CCDEmployer" And cboEmployerCategory.Text <> "Central Government" Then
                ' Every other category, blank included, gets 10% of txtSal plus 10 under the same
                ' formula.
                If (Val(txtSal.Text) * (10 / 100)) + 10 < Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) Then
                    strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others."
                    sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                    WriteErrorFile(intRow, strError)
                    intRow = intRow + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intCount, 0).Text = "80CCG" And Val(txtGrossTotalIncome.Text) > 1200000 Then
                ' Any 80CCG row, whatever its amount, is flagged once gross total income exceeds
                ' 1200000.
                strError = "Assessee cannot claim deduction u/s 80CCG, If assessee's Gross total income is more than Rs. 1200000/- "
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1

            ElseIf sprDeduction_Sheet1.Cells(intCount, 0).Text = "80TTA" And Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) > 0 And DblAmount = 0 Then
                ' A positive 80TTA claim with no savings interest in the other-source grid is
                ' flagged. Because the chain stops at the first match, a flagged row never reaches
                ' the counting branch below.
                strError = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            ElseIf sprDeduction_Sheet1.Cells(intCount, 0).Text = "80TTB" And Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) > DblAmtOfInter Then
                ' 80TTB is flagged when its claim exceeds savings plus deposit interest. For
                ' example, 40000 claimed against 38000 of interest fails.
                strError = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            ElseIf sprDeduction_Sheet1.Cells(intCount, 0).Text = "80TTA" And Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) > 0 Then
                ' Reached only by 80TTA rows that passed the check above, so a failed row is not
                ' counted.
                intTTA = intTTA + 1
            ElseIf sprDeduction_Sheet1.Cells(intCount, 0).Text = "80TTB" And Val(sprDeduction_Sheet1.Cells(intCount, 2).Value) > 0 Then
                ' Likewise for 80TTB rows whose claim is within the interest total.
                intTTA = intTTA + 1
            End If

            ' Running totals of columns 1 and 2 across all deduction rows, built in the same pass.
            DblDedAmount = DblDedAmount + Val(sprDeduction_Sheet1.Cells(intCount, 1).Value)
            DblAmount1 = DblAmount1 + Val(sprDeduction_Sheet1.Cells(intCount, 2).Value)

        Next
        ' For example, one passing 80TTA row plus one passing 80TTB row give 2, and two passing
        ' 80TTA rows also give 2. Either case adds this row.
        If intTTA >= 2 Then
            strError = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Ressident)."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprDeduction"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ''schequDi
        Dim intSchDIRow As Int16
        ' Each Schedule DI row's column 2 amount may not exceed its column 1 amount. Equal amounts
        ' pass.
        For intSchDIRow = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
            If Val(sprSchDI_Sheet1.Cells(intSchDIRow, 2).Value) > Val(sprSchDI_Sheet1.Cells(intSchDIRow, 1).Value) Then
                strError = "Schedule DI : Col no. 3 amount should be less than or equal to col no 2 amount."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprSchDI"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next
        ' Verification fields, coded 5. Each blank field adds its own row.
        If txtFullName.Text = String.Empty Then
            strError = "Verification  --  Name of Verified Person should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtFullName"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If cboCapacity.Text = String.Empty Then
            strError = "Verification  --  Capacity of Authorised Person"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "cboCapacity"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If txtFatherName.Text = String.Empty Then
            strError = "Verification  --  Name of Father should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtFatherName"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If txtFormPlace.Text = String.Empty Then
            strError = "Verification  --  Place should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtFormPlace"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If
        If txtVerificationPAN.Text = String.Empty Then
            strError = "Verification  --  PAN should not be Blank"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtVerificationPAN"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Flags tax payable without income: a positive txtTaxPayableIncome while txtTotalIncome is
        ' 0, blank or starts with no digits.
        If Val(txtTotalIncome.Text) = 0 And Val(txtTaxPayableIncome.Text) > 0 Then
            strError = "Tax computation has been disclosed but Gross Total Income is nil."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtTotalIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Any 26QC row needs non-zero rent, which links the TDS grid back to the house-property
        ' section.
        If (sprTDS26QC_Sheet1.NonEmptyRowCount > 0) And (Val(txtHPRent.Text) = 0) Then
            strError = "Schedule TDS3(26QC) is filled, then please ensure the 'house property' is Let out & 'Gross rent received /receivable /letable value' is greater then zero"
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtHPRent"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' A 234F amount above 10000 is flagged, and exactly 10000 passes.
        If Val(txtInterest234F.Text) > 10000 Then
            strError = "Tax Computation: Penalty u/s 234F should be less than 10000(Ten Thousand)."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtHPRent"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Any positive tax still due fails validation, coded 3.
        If Val(txtITRUTaxDue.Text) > 0 Then
            strError = "Tax determined as payable in the return has not been paid."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "txtITRUTaxDue"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ''Exempt Income

        DblAmount = 0
        ' Exempt-income grid. Column 0 must be chosen, and its Value is compared with exact codes
        ' to apply per-row caps on column 2.
        For intControlRow = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
            If sprExemptIncome_Sheet1.Cells(intControlRow, 0).Text = "" Then
                strError = "Exempt Income: Select Nature of Income in Exempt income"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprExemptIncome"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' The cap is written as 5000 + 1, so only amounts above 5001 fail. For example, 5001
            ' passes and 5002 fails.
            If sprExemptIncome_Sheet1.Cells(intControlRow, 0).Value = "AGRI" And Val(sprExemptIncome_Sheet1.Cells(intControlRow, 2).Value) > 5000 + 1 Then
                strError = "Exempt Income: If Agricultural income is more than Rs. 5000/-, use ITR-2"
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprExemptIncome"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If

            ' Same pattern: amounts above 1000001 fail. Each row is capped on its own, so two
            ' 10(34) rows are never added together.
            If sprExemptIncome_Sheet1.Cells(intControlRow, 0).Value = "10(34)" And Val(sprExemptIncome_Sheet1.Cells(intControlRow, 2).Value) > 1000000 + 1 Then
                strError = "Exempt Income: Dividend Income u/s 10(34) shown as exempt cannot be more than Rs.1000000/- and cannot be selected more than one time."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprExemptIncome"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            ' Each of the two 10(10B) items is capped at 500000, with 500000 itself allowed.
            If sprExemptIncome_Sheet1.Cells(intControlRow, 0).Value = "10(10B)(i)" And Val(sprExemptIncome_Sheet1.Cells(intControlRow, 2).Value) > 500000 Then
                strError = "Exempt Income: Claim of Sec 10(10B) First proviso - Compensation limit notified by CG in the Official Gazette cannot exceed Rs. 5 Lakhs."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprExemptIncome"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
            If sprExemptIncome_Sheet1.Cells(intControlRow, 0).Value = "10(10B)(ii)" And Val(sprExemptIncome_Sheet1.Cells(intControlRow, 2).Value) > 500000 Then
                strError = "Exempt Income: Second proviso - Compensation under scheme approved by the Central Government scheme cannot exceed Rs. 5 lakhs."
                sprValidation_Sheet1.Cells(intRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprExemptIncome"
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
            End If
        Next

        ''Assewssee Due to 10 add condition If ITR-U Gen.10 is select please select Item List. 
        If sprITRUReasons_Sheet1.NonEmptyRowCount = 0 Then
            ' At least one ITR-U reason row is required, coded 9.
            strError = "ITR-U Gen: If ITR-U Gen Sr.No 10 please select item from List."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprExemptIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ' Rows whose displayed Text is not Others are tested on their Value. A Value of 5 or 6
        ' requires cboITRUTaxcredit to be answered, and each such row adds its own message.
        For i As Int16 = 0 To sprITRUReasons_Sheet1.NonEmptyRowCount - 1
            If sprITRUReasons_Sheet1.Cells(i, 0).Text <> "Others" Then
                If sprITRUReasons_Sheet1.Cells(i, 0).Value = 5 Or sprITRUReasons_Sheet1.Cells(i, 0).Value = 6 Then
                    If cboITRUTaxcredit.Text = "" Then
                        strError = "ITR-U Gen: Please select Yes/No in SrNo. 12."
                        sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
                        sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprExemptIncome"
                        WriteErrorFile(intRow, strError)
                        intRow = intRow + 1
                    End If
                End If
            End If
        Next

        ''ITR-U Gen. 5 recommended to select ITR-U Gen 7,8,9,11,12,13,14 will not be applicable. 
        If cboITRUAssyr.Text = "No" And Val(txtITRUtotInconLastValidRet.Text) > 0 Then
            ' When cboITRUAssyr is No, the last valid return's total income must be 0 or blank.
            strError = "PartB-ATI: If ITR-U Gen Sr.No 5 is No then ITR-U Part-B ATI 1B should be zero."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprExemptIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ''If  ITR-U Gen-Sr.No.11. is Yes.
        '' sprSchITRU i.e Schedule A Sr.No. 1 is Equals to Schedule B Sr.No.1 control column.9 is Yes
        If cboITRUTaxReturn.Text = "" Then
            ' Sr.No. 11 must be answered. This check and the next one are coded 8.
            strError = "ITR-U Gen: Please select Option in  Sr.No.11. Are you filing the updated return during the period."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 8
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprExemptIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If

        ''ITR-U Gen.Sr.No.9 Updating Income under this clause recommended to select YES 


        If cboITRUpdatingInc.Text = "" Then
            ' Sr.No. 9 must be answered as well.
            strError = "ITR-U Gen: Please select Option in  Sr.No.9."
            sprValidation_Sheet1.Cells(intRow, 0).Tag = 8
            sprValidation_Sheet1.Cells(intRow, 1).Tag = "sprExemptIncome"
            WriteErrorFile(intRow, strError)
            intRow = intRow + 1
        End If


        ''   Final Check
        If sprTDS16AB_Sheet1.NonEmptyRowCount > 0 Then
            ' Long accumulator: each addition of Val's Double result is converted back to a whole
            ' number, so fractional amounts are rounded at every step.
            Dim DblSchTDS1 As Long = 0

            ' Sums column 2 of the salary TDS grid. The TDS reconciliation above used column 3
            ' instead.
            For intGridCounter As Int16 = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                DblSchTDS1 += Val(sprTDS16AB_Sheet1.Cells(intGridCounter, 2).Value)
            Next

            ' Salary plus perquisites plus profits in lieu must reach 90% of the grid's column 2
            ' total, computed as the total minus its rounded 10%. For example, a grid total of
            ' 800000 gives a floor of 720000, so 700000 is flagged.
            If Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text) < DblSchTDS1 - Math.Round(DblSchTDS1 * (10 / 100), 0) Then
                strError = "The amount of salary disclosed in Income chargeable under the head ‘Salaries’ and the amount shown in 'Others' under 'Exempt income' is Rs. (" + (Val(txtSalIncome.Text) + Val(txtExemptOth.Text)).ToString + ") less than 90% of Salary reported in Schedule TDS1.Rs. (" + DblSchTDS1.ToString + ")"

                sprValidation_Sheet1.Cells(intRow, 0).Tag = 5
                ' Column 1's tag is left blank for this message, unlike every other check.
                sprValidation_Sheet1.Cells(intRow, 1).Tag = ""
                WriteErrorFile(intRow, strError)
                intRow = intRow + 1
                ' With exactly one salary TDS row, the user may overwrite that row's column 2 with
                ' the form's salary sum. The error row has already been written, so accepting does
                ' not remove it from this run.
                If Val(txtSalIncome.Text) + Val(txtExemptOth.Text) > 0 And sprTDS16AB_Sheet1.NonEmptyRowCount = 1 Then
                    If MsgBox(strError + " .Do you want to put Salary Income in Schedule Salary TDS 'Income chargeable under the head Salaries'", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        sprTDS16AB_Sheet1.Cells(0, 2).Value = Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text)
                    End If
                End If
            End If

        End If

        ' The outcome comes from the validation sheet itself, so anything that leaves a non-empty
        ' row there fails the run.
        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then
            flgValidation = False
        End If

        ' Validate-only call with no errors: a confirmation, then ComputationDetails.
        If flgValidation = True And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ComputationDetails()

        ElseIf flgValidation = False And intButton = 1 Then
            ' Call made after XML generation, with errors: the message names filePath, then tab 11
            ' is selected.
            MsgBox("XML file Generated in " & filePath & " but Error found During Validation.", MsgBoxStyle.Critical)
            ITRTab.SelectTab(11)
        ElseIf flgValidation = True And intButton = 1 Then

            ' The caption joins a fixed label with TPITRMod1.strAY.
            System.Windows.Forms.MessageBox.Show("XML file Generated Successfully", "GalreRen IT A.Y. " & TPITRMod1.strAY)

            ' Passes the literal "1" and the generated filePath to ITRSelection, and only then
            ' runs ComputationDetails.
            Dim objXMLValidation As New XMLValidation
            objXMLValidation.ITRSelection("1", filePath)

            ComputationDetails()

            ' The message is chosen by txtITRUTaxDue: a positive amount gets the critical warning
            ' about payment details.
            If Val(txtITRUTaxDue.Text) > 0 Then
                MsgBox("XML File is a valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & vbCrLf & "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical)
            Else
                MsgBox("XML File Genarated is a Valid XML File." & vbCrLf & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information)
            End If

            ' When blnNonAck is False, the acknowledgement click handler first runs synchronously
            ' with Nothing as sender and event args, then bw starts in the background.
            ' RunWorkerAsync throws InvalidOperationException if bw is still busy.
            If blnNonAck = False Then
                PicNonEReturnAckno_Click(Nothing, Nothing)
                bw.RunWorkerAsync()
            End If
        Else
            ' Reached after a failed validate-only run, and for any intButton other than 0 or 1.
            ITRTab.SelectTab(11)
        End If

    End Sub

End Class
