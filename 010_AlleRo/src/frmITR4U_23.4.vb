' Checks the data entered for an updated presumptive-income return (return codes beginning "21",
' plus the ITR-U sections) across the form's text boxes, combo boxes and FarPoint grids, and
' collects every problem it finds instead of stopping at the first. Each failing check puts a
' numeric tag in column 0 and a control or grid name in column 1 of the next validation-sheet row,
' passes that row index and the message to WriteErrorFile, and moves the shared row cursor lintRow
' on by one. Some running totals are built in one loop and read by checks further down, and one
' Double is reused as a sum and then as a flag, so the order of the blocks matters. When all
' checks have run, the presence of any non-empty validation row decides the outcome. The intButton
' argument then selects either a validate-only report or the follow-up after JSON generation.
Imports System
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports excel = Microsoft.Office.Interop.Excel
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.Events
Imports MySql.Data.MySqlClient
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports BriteRex.API21.Shared
Imports Syncfusion.DocIO.ReaderWriter
Imports System.Web.UI
Imports OpenQA.Selenium.DevTools
Imports System.Data.DataSetExtensions
Imports Newtonsoft.Json
Partial Public Class frmITR4U_23
    Inherits System.Windows.Forms.Form

#Region "Validation"
    ''' <summary>
    ''' Runs every check in a fixed order against the current form state and then acts on the
    ''' result. intButton 0 is the validate-only path: a clean run shows a success box and calls
    ''' ComputationDetails. intButton 1 is the path after JSON generation: with findings it warns
    ''' and switches tabs, and with none it runs JsonValidationSW and the acknowledgement step. If
    ''' intButton is 0 and findings exist, or if intButton is any other value, nothing is shown
    ''' after the checks. The findings stay in sprValidation for the user in every case.
    ''' </summary>
    Private Sub CheckJsonFileForValidation(ByVal intButton As Int16)
        Dim strError As String
        Dim lintRow As Integer
        Dim dblTotPayment As Double
        Dim blnNoValidation As Boolean = True

        '--------------Code for Data Validation-------------------------
        sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount, False)
        ' The sheet is reset to 50 rows and 2 columns on each run. Column 0 carries the numeric
        ' tag and column 1 carries the target control or grid name of each finding.
        sprValidation_Sheet1.RowCount = 50
        sprValidation_Sheet1.ColumnCount = 2
        ' lintRow is the single cursor shared by every check below. Each finding writes at lintRow
        ' and then increments it, so findings appear in the order the checks run.
        lintRow = 0
        ' Reads row 0 of dtAssesseeInfo, so the table must already hold at least one row. Any
        ' value other than exactly "No" (a blank value included) shows this message box. The
        ' message adds no validation row and does not stop the run, so it never affects the final
        ' pass/fail result.
        If dtAssesseeInfo.Rows(0).Item("AssDirector").ToString <> "No" Then
            MessageBox.Show("ITR-4 not Applicable for an Assessee is either Director in a company or has invested in unlisted equity shares. For Update, please Go to Assessee Index (Main Screen) and click on Update All after that select Yes/No in last column.")
        End If


        ' Val reads the leading number of the text and gives 0 for a blank field. A cash donation
        ' of "2500" gives 2500 > 2000 and is reported; "2000" or a blank field passes.
        If Val(txtTotalCashDonat80G.Text) > 2000 Then
            strError = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GD"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' VB gives And a higher precedence than Or, so this reads as "cboTaxnew1 blank" Or ("No"
        ' And rdoNotOpt checked And new regime "Yes"). A blank cboTaxnew1 is therefore reported
        ' here as well as by the dedicated blank check further down.
        If cboTaxnew1.Text = "" Or cboTaxnew1.Text = "No" And rdoNotOpt.Checked = True And cboNewTaxRegime.Text = "Yes" Then
            strError = "PERSONAL INFORMATION : You have Opted New tax Regime in Computation. Please select correct option for previous and current AY'S."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "rdoOptOut"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' Both conditions must hold. The second combo answers "Yes" while the regime combo also
        ' reads "Yes", and the message text treats that pair as contradictory.
        If cboTaxnew2.Text = "Yes" And cboNewTaxRegime.Text = "Yes" Then
            strError = "PERSONAL INFORMATION :In Computation you have selected New tax regime but in ITR have selected Opted out."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboTaxnew2"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' The new-regime combo must carry a choice. Its "Yes"/"No" value is compared with
        ' blnNewTaxRegime in the two checks that follow.
        If cboNewTaxRegime.Text = "" Then
            strError = "PERSONAL INFORMATION : Please select Are you opting for new tax regime u/s 115BAC."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboNewTaxRegime"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If cboTaxnew1.Text = "" Then
            strError = "PERSONAL INFORMATION : Please select Have you opted for new tax regime and filed Form 10IE in AY 2021-22?"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboTaxnew1"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' blnNewTaxRegime is a form-level flag set outside this method. According to the message,
        ' it reflects the regime chosen in the computation. This check and the next one report a
        ' mismatch in either direction between that flag and the combo.
        If cboNewTaxRegime.Text = "Yes" And blnNewTaxRegime = False Then
            strError = "PERSONAL INFORMATION : Not Opting new tax regime u/s 115BAC in computation but selected in ITR."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboNewTaxRegime"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If cboNewTaxRegime.Text = "No" And blnNewTaxRegime = True Then
            strError = "PERSONAL INFORMATION : Opting new tax regime u/s 115BAC in computation but Not selected in ITR."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboNewTaxRegime"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' StartsWith("21") matches any return-code text that begins with those characters. The
        ' closing checks of this method require that prefix, so with the regime combo at "Yes" one
        ' of the two checks is always reported.
        If cboReturnCode.Text.StartsWith("21") AndAlso cboNewTaxRegime.Text = "Yes" Then
            strError = "New Tax Regime not applicable in updated return."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboReturnCode"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' The inner Or is not short-circuited, so both parts are evaluated. A blank
        ' acknowledgement number, or a date text that IsDate cannot parse, is enough to report a
        ' problem once the first combo is "Yes". The next check applies the same rule to the
        ' second set of fields.
        If cboTaxnew1.Text = "Yes" AndAlso (Trim(Me.txtForm10IEAckNo1.Text) = "" Or Not IsDate(Me.mskForm10IEDate1.Text)) Then
            strError = "PERSONAL INFORMATION : in case of New Tax Regime enter details of Form10IE Acknowledgement No and Date of Filing. "
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "mskForm10IEDate1"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If cboTaxnew2.Text = "Yes" AndAlso (Trim(Me.txtForm10IEAckNo2.Text) = "" Or Not IsDate(Me.mskForm10IEDate2.Text)) Then
            strError = "PERSONAL INFORMATION : in case of New Tax Regime enter details of Form10IE Acknowledgement No and Date of Filing. "
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "mskForm10IEDate2"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' And binds before Or, so the bracket is (regime "Yes" And rdoOptNow) Or rdoOptOut. A
        ' checked rdoOptOut alone therefore requires the Form 10IE acknowledgement number and
        ' date, whatever the combo says.
        If (cboNewTaxRegime.Text = "Yes" And rdoOptNow.Checked = True Or rdoOptOut.Checked = True) AndAlso (Trim(Me.txtForm10IEAckNo.Text) = "" Or Not IsDate(Me.mskForm10IEDate.Text)) Then
            strError = "PERSONAL INFORMATION : in case of New Tax Regime enter details of Form10IE Acknowledgement No and Date of Filing. "
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "mskForm10IEDate"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' Reported only when none of the five current-year option radio buttons is checked. Once
        ' any one of them is selected, this check passes.
        If rdoContOpt.Checked = False And rdoOptOut.Checked = False And rdoNotOpt.Checked = False And rdoOptNow.Checked = False And rdoNoteligible.Checked = False Then
            strError = "PERSONAL INFORMATION : Please select New Tax Regime Option for current Assessment Year."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "rdoOptOut"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' A zero from Val covers both a literal 0 and a blank or non-numeric field. This finding
        ' is the only one that also paints its validation row red.
        If Val(txtBusinessIncome.Text) = 0 Then
            strError = "Income and Deduction  -- You are Showing Business Income Zero in this return."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtBusinessIncome"
            sprValidation_Sheet1.Rows(lintRow).BackColor = Red

            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' A capacity is accepted only if it is non-blank and contains a hyphen, as in the
        ' "K-Karta" style entries. Plain text without a hyphen is reported as not selected.
        If cboCapacity.Text = "" Or cboCapacity.Text.Contains("-") = False Then
            strError = "Verfication: Please select Capacity in Verification."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboCapacity"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' For status "HUF", the capacity text must equal "K-Karta" exactly. Any other capacity,
        ' even a valid hyphenated one, is reported for that status.
        If cboCapacity.Text <> "K-Karta" And cboStatus.Text = "HUF" Then
            strError = "Verfication: Please select Capacity as 'K-Karta' in Verification."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboCapacity"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' The length limits are checked on the raw text, without trimming. First and middle names
        ' allow up to 25 characters; the last name is checked separately for blank and a
        ' 75-character limit.
        If txtFirstName.Text.Length > 25 Then
            strError = "PartA Personal Information -  First name upto 25 character only."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtLastName"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If txtMiddleName.Text.Length > 25 Then
            strError = "PartA Personal Information -  Middle name upto 25 character only."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtLastName"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' The surname is mandatory as well as length-limited. An empty string fails, and so does
        ' text of 76 or more characters.
        If txtLastName.Text = "" Or txtLastName.Text.Length > 75 Then
            strError = "PartA Personal Information - Surname or Last name should not be Blank and upto 75 character."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtLastName"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        If txtPAN.Text = String.Empty Then
            strError = "PartA Personal Information  --  PAN should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtPAN"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If txtAddress1.Text = "" Or txtAddress1.Text.Length > 50 Then
            strError = "PartA Personal Information  --  Flat/Door/Block No. should not be Blank or upto 50 Character."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtAddress1"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If txtAddress4.Text = "" Or txtAddress4.Text.Length > 50 Then
            strError = "PartA Personal Information  --  Area or Locality should not be Blank or upto 50 Character."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtAddress4"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If txtCity.Text = "" Or txtCity.Text.Length > 50 Then
            strError = "PartA Personal Information  --  Town/City/District should not be Blank or upto 50 Character."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtCity"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        If txtAddress1.Text <> "" AndAlso BriteRex.API21.Shared.IsValidText(txtAddress1.Text) = False Then
            strError = "Part A Personal Information  --  Please enter valid Flat/Door/Block No."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtAddress1"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        If txtAddress2.Text <> "" AndAlso BriteRex.API21.Shared.IsValidText(txtAddress2.Text) = False Then
            strError = "Part A Personal Information  --  Please enter valid Name of Premises/Building/Village."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtAddress2"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        If txtAddress3.Text <> "" AndAlso BriteRex.API21.Shared.IsValidText(txtAddress3.Text) = False Then
            strError = "Part A Personal Information  --  Please enter valid Road/Street/Post Office."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtAddress3"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        If txtAddress4.Text <> "" AndAlso BriteRex.API21.Shared.IsValidText(txtAddress4.Text) = False Then
            strError = "Part A Personal Information  --  Please enter valid Area or Locality."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtAddress4"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If


        ' State, country, PIN, mobile number and e-mail are tested only for an empty string. Their
        ' format is not checked here.
        If cboState.Text = String.Empty Then
            strError = "PartA Personal Information  --  State should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboState"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If cboCountry.Text = String.Empty Then
            strError = "PartA Personal Information  --  Country should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboCountry"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If txtPIN.Text = String.Empty Then
            strError = "PartA Personal Information  --  PIN should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtPIN"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If txtMobileNo1.Text = String.Empty Then
            strError = "PartA Personal Information  --  Mobile No. should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtMobileNo1"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If txtEmail.Text = String.Empty Then
            strError = "PartA Personal Information  --  Email-id should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtEmail"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' An Aadhaar number is optional, but when one is entered its length must be exactly 12
        ' characters. Both 11 and 13 characters are reported; the digits themselves are not
        ' inspected.
        If txtAadharNo.Text <> "" AndAlso Len(txtAadharNo.Text) <> 12 Then
            strError = "PartA Personal Information  --  please enter the 12 digit valid Aadhar No."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtAadharNo"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' The acknowledgement number may be blank here. The revised-return block further down
        ' separately requires it for code "17-Revised Return-139(5)".
        If Len(txtAcknowNo.Text) > 15 Then
            strError = "PartA FILING STATUS  :Enter Acknowledgement No. upto 15 Character"
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtAcknowNo"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' UCase makes the country test case-insensitive, so "india" counts as India. For every
        ' other country, including a blank one, the zip code must be exactly 8 characters long.
        If UCase(cboCountry.Text) <> "INDIA" And Len(txtZipCode.Text) <> 8 Then
            strError = "Part A Personal Information  --  Enter 8 digit zip code ."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtZipCode"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' IsDate parses the text of the masked DOB box using the current culture. An unfilled
        ' mask, or an impossible date such as 31/02, is reported.
        If Not IsDate(mskDOB.Text) Then
            strError = "PartA Personal Information  --  Date of Birth should not be valid date"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "mskDOB"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' The four representative checks run only when the representative flag reads "Yes". With
        ' any other value, the representative fields are ignored entirely.
        If cboAsseseeRepFlg.Text = "Yes" Then
            If txtReprName.Text = "" Then
                strError = "FILING STATUS : Name of representative should not be blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtReprName"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If txtReprAddress.Text = "" Then
                strError = "FILING STATUS : Address of representative should not be blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtReprAddress"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If cboRepCapacity.Text = "" Then
                strError = "FILING STATUS : Capacity of representative should not be blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtReprAddress"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

            ' ValidatePAN is consulted, but a finding needs an invalid result and a non-empty text
            ' together. A blank representative PAN therefore never produces a finding here.
            If ValidatePAN(Me.mskReprPAN.Text) = False And mskReprPAN.Text <> "" Then
                strError = "FILING STATUS : Please Check the PAN of Representative"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "mskReprPAN"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        End If

        If cboEmployerCategory.Text = String.Empty Then
            strError = "Part A Personal Information  --  Employer Category should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboEmployerCategory"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' Professional tax (txtSal16iiiDed) above 0 is rejected when the employer category is "Not
        ' Applicable : NA". Zero or blank professional tax passes for that category.
        If cboEmployerCategory.Text = "Not Applicable : NA" And Val(txtSal16iiiDed.Text) > 0 Then
            strError = "Professional Tax not Applicable for Employer Category 'NA'."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboEmployerCategory"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If cboSevenProvo.Text = "" Then
            strError = "General Info - Are you filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboSevenProvo"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' The deposit, travel and electricity checks below run only when the electricity combo
        ' reads "Yes". Inside the block, each "Yes" answer must be backed by an amount at or above
        ' its threshold.
        If cboElectric.Text = "Yes" Then
            If cboDiposited1Crore.Text = "" Or cboTravelExpenses.Text = "" Or cboElectric.Text = "" Then
                strError = "General Info - Select Yes/No in deposited amount exceeding Rs. 1 / travel to a foreign country / consumption of electricity during the previous year?"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboElectric"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

            ' The threshold of 10,000,000 is 1 crore. Answering "Yes" with an amount of 9,999,999,
            ' or with a blank amount (which Val reads as 0), is reported.
            If cboDiposited1Crore.Text = "Yes" And Val(txtDiposited1Crore.Text) < 10000000 Then
                strError = "General Info - deposited amount exceeding Rs. 1 crore."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboElectric"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            ' The foreign-travel threshold is 200,000, so "Yes" with 150,000 is reported. The
            ' electricity threshold that follows is 100,000.
            If cboTravelExpenses.Text = "Yes" And Val(txtTravelExpenses.Text) < 200000 Then
                strError = "General Info - travel to a foreign country exceeding Rs. 2 Lakh."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboTravelExpenses"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If cboElectric.Text = "Yes" And Val(txtElectric.Text) < 100000 Then
                strError = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtElectric"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        End If

        If cboStatus.Text = String.Empty Then
            strError = "PartA Personal Information  --  Status should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboStatus"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' This block matches only the exact text "17-Revised Return-139(5)". That code requires
        ' both the acknowledgement number of the original return and a date that IsDate can parse.
        If cboReturnCode.Text = "17-Revised Return-139(5)" Then
            If Trim(txtAcknowNo.Text) = "" Then
                strError = "Part A Personal Information - Enter Original Return File Acknowledgement no in case of Revised Return."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtAcknowNo"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If Not IsDate(txtRetDate.Text) Then
                strError = "Part A Personal Information - Enter Original Return File Date in case of Revised Return."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtRetDate"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        End If

        ' The return code and the return type must both be selected. The pairing check after them
        ' matches a separate literal code text.
        If cboReturnCode.Text = String.Empty Then
            strError = "PartA Filling Status  --  Return File Section should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboReturnCode"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If cboReturnType.Text = String.Empty Then
            strError = "PartA Filling Status  --  Return Type should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboReturnType"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If cboReturnType.Text = "Original" And cboReturnCode.Text = "17-Revised 139(5)" Then
            strError = "PartA Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboReturnType"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' One pass per filled 44AE vehicle row. The registration number must be 1 to 10 characters
        ' long and the vehicle type must be chosen.
        For intCtr1 As Int16 = 0 To spr44AE_Sheet1.NonEmptyRowCount - 1
            If spr44AE_Sheet1.Cells(intCtr1, 0).Text = "" Or spr44AE_Sheet1.Cells(intCtr1, 0).Text.Length > 10 Then
                strError = "Schedule BP : Enter Vehicle Registration No. upto 10 Character."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 5
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr44AE"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr44AE_Sheet1.Cells(intCtr1, 1).Text = "" Then
                strError = "Schedule BP : Select Vehicle Type Whether owended/Leased/Hire."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 5
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr44AE"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            ' Applies only when column 2 exceeds 12. Column 4 must then be at least column 2 ×
            ' column 3 × 1000; for example, 15 and 10 require 150,000, so an entry of 120,000 is
            ' reported. When column 2 is 12 or less, the minimum is not checked.
            If Val(spr44AE_Sheet1.Cells(intCtr1, 2).Value) > 12 And Val(spr44AE_Sheet1.Cells(intCtr1, 4).Value) < Val(Val(spr44AE_Sheet1.Cells(intCtr1, 2).Value) * Val(spr44AE_Sheet1.Cells(intCtr1, 3).Value) * 1000) Then
                strError = "Schedule BP : Presemptive income should be more than of (Tonnage * Month * 1000)"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 5
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr44AE"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        Next
        ' One is subtracted from the filled-row count before the comparison. With 11 filled rows
        ' this gives 10, which does not exceed 10; 12 filled rows trigger the finding.
        If spr44AE_Sheet1.NonEmptyRowCount - 1 > 10 Then
            strError = "No of Vehicles owned at any time exceed 10 then the regular ITR-3 form has to be filled and not this form"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr44AE"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' dblIncFromSavBank collects savings-account interest and dblTotInterest collects savings
        ' plus deposit interest. Both are read by the 80TTA/80TTB checks in the deduction loop, so
        ' this loop must run before that one.
        Dim dbTotAmt, dblIncFromSavBank, dblTotInterest As Double
        dblTotPayment = 0
        dbTotAmt = 0
        Dim intSr80tTca As Int16 = 0
        Dim intCtr As Int16
        ' Rows are matched by their exact column 0 text. Only the two interest labels feed the
        ' totals, and the dividend code "DIV" triggers a breakup comparison instead.
        For intCtr = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            If sprOS_Sheet1.Cells(intCtr, 0).Text = "Interest from Saving Account" Then
                dblIncFromSavBank = dblIncFromSavBank + Val(sprOS_Sheet1.Cells(intCtr, 2).Value)
                dblTotInterest = dblTotInterest + Val(sprOS_Sheet1.Cells(intCtr, 2).Value)
            ElseIf sprOS_Sheet1.Cells(intCtr, 0).Text = "Interest from Deposit(Bank/Post Office/Cooperative Society)" Then
                dblTotInterest = dblTotInterest + Val(sprOS_Sheet1.Cells(intCtr, 2).Value)
            ElseIf sprOS_Sheet1.Cells(intCtr, 0).Value = "DIV" AndAlso (Val(sprOSAccruDtls_Sheet1.Cells(0, 1).Value) + Val(sprOSAccruDtls_Sheet1.Cells(0, 2).Value) + Val(sprOSAccruDtls_Sheet1.Cells(0, 3).Value) + Val(sprOSAccruDtls_Sheet1.Cells(0, 4).Value) + Val(sprOSAccruDtls_Sheet1.Cells(0, 5).Value) <> Val(sprOS_Sheet1.Cells(intCtr, 2).Value)) Then
                strError = "Other Sources : Dividend income in Othersources should be equal to sum of 'Quarterly breakup of Dividend Income'"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprOS"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        Next

        ' Walks the Chapter VI-A rows. The 80D and 80G checks come first. For every other section,
        ' the ElseIf chain picks a single branch per row, so on a code-12 return only the due-date
        ' test applies and the 80TTA, 80TTB and 80CCD checks are skipped.
        For intRow As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intRow, 0).Text = "" Then
                strError = "Chapter VIA Deduction : Select Section code in row no. " & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprDeduction"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If sprDeduction_Sheet1.Cells(intRow, 0).Text = "80D" Then
                ' The 80D amount may be lower than the eligible amount from the 80D schedule but
                ' not higher. Because Val reads a blank as 0, a claim with no schedule data is
                ' reported.
                If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > Val(txtEligibleAmountOfDedn.Text) Then
                    strError = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not"
                    sprValidation_Sheet1.Cells(lintRow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprDeduction"
                    Call WriteErrorFile(lintRow, strError)
                    lintRow = lintRow + 1
                End If
                ' When a positive 80D amount is claimed, both senior-citizen combos (self and
                ' parents) must carry a value.
                If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0 AndAlso (cboSeniorCitizenFlag.Text = "" Or cboParentsSeniorCitizenFlag.Text = "") Then
                    strError = "Schedule 80D : Please select Yes/No."
                    sprValidation_Sheet1.Cells(lintRow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboParentsSeniorCitizenFlag"
                    Call WriteErrorFile(lintRow, strError)
                    lintRow = lintRow + 1
                End If
            End If

            If sprDeduction_Sheet1.Cells(intRow, 0).Text = "80G" Then
                ' The cell Value is compared directly with the Val of the schedule total, so any
                ' difference between the Chapter VI-A 80G figure and the 80G schedule total is
                ' reported.
                If sprDeduction_Sheet1.Cells(intRow, 2).Value <> Val(txtTotEligibleDonat80G.Text) Then
                    strError = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprValidation_Sheet1.Cells(lintRow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprDeduction"
                    Call WriteErrorFile(lintRow, strError)
                    lintRow = lintRow + 1
                End If

            ElseIf cboReturnCode.Text = "12-After due date-139(4)" Then
                If BeforeDueDateSction(sprDeduction_Sheet1.Cells(intRow, 0).Text) = True Then
                    strError = "Deduction u/s 80-IA, 80-IAB, 80-IAC, 80-IB, 80-IBA, 80-IC, 80-ID, 80-IE, 80JJA, 80JJAA, 80LA, 80P, 80PA, 80QQB and 80RRB is not available if return is submitted after due date."
                    sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
                    sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprDeduction"
                    Call WriteErrorFile(lintRow, strError)
                    lintRow = lintRow + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTA" And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0 And dblIncFromSavBank = 0 Then
                strError = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprDeduction"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTB" And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > dblTotInterest Then
                strError = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 2
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprDeduction"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCDEmployeeOrSE" And (Val(txtSal.Text) * 0.1 + 10 < Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)) Then
                If Val(txtSal.Text) * 0.1 + 10 < Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) Then
                    strError = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary."
                    sprValidation_Sheet1.Cells(lintRow, 0).Tag = 2
                    sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprDeduction"
                    Call WriteErrorFile(lintRow, strError)
                    lintRow = lintRow + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCDEmployer" Then
                ' Only the exact texts for the central and state government categories get the 14%
                ' ceiling: at 500,000 salary the ceiling is 70,010. Every other category,
                ' including blank, uses 10% plus 10.
                If cboEmployerCategory.Text = "State Government : SGOV" Or cboEmployerCategory.Text = "Central Government : CGOV" Then
                    If Val(txtSal.Text) * 0.14 + 10 < Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) Then
                        strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central/State Govt Employer"
                        sprValidation_Sheet1.Cells(lintRow, 0).Tag = 2
                        sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprDeduction"
                        Call WriteErrorFile(lintRow, strError)
                        lintRow = lintRow + 1
                    End If
                Else
                    If Val(txtSal.Text) * 0.1 + 10 < Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) Then
                        strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others."
                        sprValidation_Sheet1.Cells(lintRow, 0).Tag = 2
                        sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprDeduction"
                        Call WriteErrorFile(lintRow, strError)
                        lintRow = lintRow + 1
                    End If
                End If
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTA" And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0 Then
                intSr80tTca = intSr80tTca + 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTB" And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0 Then
                intSr80tTca = intSr80tTca + 1
            End If
            dblTotPayment = dblTotPayment + Val(sprDeduction_Sheet1.Cells(intRow, 1).Value)
            dbTotAmt = dbTotAmt + Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
        Next
        ' Two rows of the same section count as well as one of each. Two positive 80TTA rows
        ' therefore also trigger this finding.
        If intSr80tTca >= 2 Then
            strError = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Resident)."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 2
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprDeduction"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' An empty bank grid gives one finding and skips all the per-row checks. Otherwise
        ' dblIncFromSavBank is taken over as a 0/1 flag for "a refund account was chosen", so the
        ' savings-interest sum it held is no longer available after this point.
        If sprSchBA_Sheet1.NonEmptyRowCount = 0 Then
            strError = "Please Provide Bank Details."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprSchBA"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        Else
            dblIncFromSavBank = 0
            For intCtr = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
                ' Mid is 1-based, so this reads the fifth character of the IFSC, which under the
                ' IFSC format is always "0". "ABCD0123456" passes; a blank code or "ABCD1123456"
                ' is reported.
                If Mid(sprSchBA_Sheet1.Cells(intCtr, 0).Text, 5, 1) <> "0" Then
                    strError = "Taxes Paid  --  Please Provide IFSC in Schedule BA Row No. " & (intCtr + 1).ToString
                    sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprSchBA"
                    Call WriteErrorFile(lintRow, strError)
                    lintRow = lintRow + 1
                End If
                If sprSchBA_Sheet1.Cells(intCtr, 1).Text = "" Then
                    strError = "Taxes Paid  --  Please Provide Bank Name in Schedule BA Row No. " & (intCtr + 1).ToString
                    sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprSchBA"
                    Call WriteErrorFile(lintRow, strError)
                    lintRow = lintRow + 1
                End If

                ' The account number must be non-blank and accepted by IsNumeric. Letters or
                ' separators such as hyphens cause the row to be reported.
                If sprSchBA_Sheet1.Cells(intCtr, 2).Text = "" Or Not IsNumeric(sprSchBA_Sheet1.Cells(intCtr, 2).Text) Then
                    strError = "Taxes Paid  --  Please Provide A/c No in Schedule BA Row No. " & (intCtr + 1).ToString
                    sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprSchBA"
                    Call WriteErrorFile(lintRow, strError)
                    lintRow = lintRow + 1
                End If
                If sprSchBA_Sheet1.Cells(intCtr, 3).Text = "" Then
                    strError = "Please Provide Select Account for Refund Credit Bank Detail Row No. " & (intCtr + 1).ToString
                    sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
                    sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprSchBA"
                    Call WriteErrorFile(lintRow, strError)
                    lintRow = lintRow + 1
                End If

                ' Any single row marked "Yes" sets the flag. Several "Yes" rows are not reported
                ' as a conflict here.
                If sprSchBA_Sheet1.Cells(intCtr, 3).Text = "Yes" Then
                    dblIncFromSavBank = 1
                End If
            Next
            ' Reported once, after the loop, when no row at all is marked "Yes" as the refund
            ' account.
            If dblIncFromSavBank = 0 Then
                strError = "Please Provide Select Account for Refund Credit Bank Detail"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprSchBA"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

        End If

        ' Reset again so the variable can hold the total of "NOT89A" Other Sources rows. That
        ' total stays 0 unless a relief amount above zero is entered.
        dblIncFromSavBank = 0
        If Val(txtIncreliefus89AOS.Text) > 0 Then
            For intRow As Integer = 0 To sprOS_Sheet1.NonEmptyRowCount
                If sprOS_Sheet1.Cells(intRow, 0).Value = "NOT89A" Then
                    dblIncFromSavBank = dblIncFromSavBank + Val(sprOS_Sheet1.Cells(intRow, 2).Value)
                End If
            Next
            ' The relief claimed must not exceed the notified-country income it relates to. For
            ' example, NOT89A rows totalling 50,000 with relief of 60,000 are reported.
            If dblIncFromSavBank < Val(txtIncreliefus89AOS.Text) Then
                strError = "Other Sources : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtIncreliefus89AOS"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        End If
        ' Runs only when the 89A block found income. Row 1 of the accrual grid must add up to that
        ' income minus the relief; for example, 100,000 of income and 20,000 of relief require the
        ' quarters to total 80,000.
        If dblIncFromSavBank > 0 AndAlso (Val(sprOSAccruDtls_Sheet1.Cells(1, 1).Value) + Val(sprOSAccruDtls_Sheet1.Cells(1, 2).Value) + Val(sprOSAccruDtls_Sheet1.Cells(1, 3).Value) + Val(sprOSAccruDtls_Sheet1.Cells(1, 4).Value) + Val(sprOSAccruDtls_Sheet1.Cells(1, 5).Value) <> (dblIncFromSavBank - Val(txtIncreliefus89AOS.Text))) Then
            strError = "Other Sources : retirement benefit in Other Sources should be equal to sum of 'Quarterly breakup of retirement benefit'"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprOS"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' The salary-side counterpart of the Other Sources rule. The 89A relief must not exceed
        ' the notified-country salary amount.
        If Val(txtSalNotified89A.Text) < Val(txtIncreliefus89A.Text) Then
            strError = "Salary : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtIncreliefus89A"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' Every filled allowance row must have an item chosen in column 0. The message reports the
        ' 1-based row number.
        For intCtr = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
            If sprSalAllowance_Sheet1.Cells(intCtr, 0).Text = "" Then
                strError = "Salary Detail: Select item from list in salary allowances in row no. " & (intCtr + 1).ToString
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprSalAllowance"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        Next

        ' Fixed caps are applied: a standard deduction up to 50,000, and entertainment allowance
        ' and professional tax up to 5,000 each. An amount equal to the cap passes.
        If Val(txtSal16iaDed.Text) > 50000 Then
            strError = "Salary Detail: Standard deduction upto 50 thousand only."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtSal16iaDed"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If Val(txtSal16iiDed.Text) > 5000 Then
            strError = "Salary Detail: Entretainment allowance upto 5 thousand only."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtSal16iiDed"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If Val(txtSal16iiiDed.Text) > 5000 Then
            strError = "Salary Detail: Professional Tax upto 5 thousand only."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtSal16iaDed"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' A family-pension deduction above zero is accepted only when the status is exactly
        ' "Individual".
        If Val(txtDed57iia.Text) > 0 And cboStatus.Text <> "Individual" Then
            strError = "Other Sources Detail: Family pension allowed in case of Individual."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtDed57iia"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' Each exempt-income row needs a nature code, and an "Any Other" row also needs a
        ' description.
        For intCtr = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
            If sprExemptIncome_Sheet1.Cells(intCtr, 0).Text = "" Then
                strError = "Other Exemption  --  Select Nature of Income in Row No." & (intCtr + 1).ToString
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprExemptIncome"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            ' The nature value is compared with the code "AGRI". Because the comparison is > 5001,
            ' amounts of 5,002 and above are reported.
            If sprExemptIncome_Sheet1.Cells(intCtr, 0).Value = "AGRI" And Val(sprExemptIncome_Sheet1.Cells(intCtr, 2).Value) > 5001 Then
                strError = "Other Exemption  - if Agricultural income is more than Rs. 5000/-, use ITR-3"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprExemptIncome"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If sprExemptIncome_Sheet1.Cells(intCtr, 0).Text = "Any Other" And sprExemptIncome_Sheet1.Cells(intCtr, 1).Text = "" Then
                strError = "Other Exemption  - Enter Description if Any Other option Selected in Nature of Income. Row No" & (intCtr + 1).ToString
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprExemptIncome"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

        Next


        ' The advance-tax total must equal advance tax plus self-assessment tax. For example,
        ' 10,000 and 5,000 require a total of 15,000, and blank fields count as 0.
        If Val(txtTotAdvTxAmt.Text) <> Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) Then
            strError = "Taxes Paid  --  Total of Adv.Tax and SATax  should be equal to Total of Amount of Taxpayment"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtTotAdvTxAmt"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' The TDS total must equal the sum of salary TDS, other TDS and the 26QC TDS. The TCS
        ' total is compared with the TCS schedule in the same way.
        If Val(txtTDSPaid.Text) <> Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text) Then
            strError = "Taxes Paid  --  Total of TDS should be equal to Total of Amount of TDS16A and TDS16AB"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtTDSPaid"

            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If Val(txtTCSPaid.Text) <> Val(txtTCSTotAmtClaimed.Text) Then
            strError = "Taxes Paid  --  Total of TCS should be equal to Total of Amount of Schedule TCS"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtTCSPaid"

            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' The verification name, father's name, place and PAN are required. The verification PAN
        ' is also compared with each donee PAN in the 80G grids further down.
        If txtFullName.Text = String.Empty Then
            strError = "Verification  --  Name of Verified Person should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtFullName"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If txtFatherName.Text = String.Empty Then
            strError = "Verification  --  Name of Father should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtFatherName"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If txtFormPlace.Text = String.Empty Then
            strError = "Verification  --  Place should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtFormPlace"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If txtVerificationPAN.Text = String.Empty Then
            strError = "Verification  --  PAN should not be Blank"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 4
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtVerificationPAN"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' Each filled GST row needs a non-zero turnover value and a GST number at least 10
        ' characters long.
        For intCtr = 0 To sprGST_Sheet1.NonEmptyRowCount - 1
            If Val(sprGST_Sheet1.Cells(intCtr, 1).Value) = 0 Then
                strError = "GST Details- Annual value of outward supplies as per the GST returns filed in row No. " & (intCtr + 1).ToString
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprGST"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If Len(sprGST_Sheet1.Cells(intCtr, 0).Text) < 10 Then
                strError = "GST Details - Enter valid GST no in row No. " & (intCtr + 1).ToString
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprGST"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        Next

        ' The three flags start False and record whether any business row uses the 44AD, 44ADA or
        ' 44AE section. The income checks after the loop read them.
        Dim bln44AD, bln44ADA, bln44AE As Boolean
        For intCtr = 0 To sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1
            ' A code of two characters or fewer is treated as not selected. This catches a blank
            ' cell and very short entries.
            If Len(sprNatureOfBusiness_Sheet1.Cells(intCtr, 0).Text) <= 2 Then
                strError = "Select Nature of Business Code in row No. " & (intCtr + 1).ToString
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprNatureOfBusiness"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

            If sprNatureOfBusiness_Sheet1.Cells(intCtr, 1).Text = "" Then
                strError = "Name of Business in row no " & (intCtr + 1).ToString
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprNatureOfBusiness"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

            If sprNatureOfBusiness_Sheet1.Cells(intCtr, 3).Text = "" Then
                strError = "Nature of Business Code is select section code in row no " & (intCtr + 1).ToString
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprNatureOfBusiness"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

            If Len(sprNatureOfBusiness_Sheet1.Cells(intCtr, 2).Text) > 75 Then
                strError = "Enter Description upto 75 Character in Nature of Business row no " & (intCtr + 1).ToString
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprNatureOfBusiness"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

            ' Reads the section code in column 3. The same column's blank check above produces its
            ' own finding, and a blank code sets none of the flags.
            If sprNatureOfBusiness_Sheet1.Cells(intCtr, 3).Text = "44AD" Then
                bln44AD = True
            ElseIf sprNatureOfBusiness_Sheet1.Cells(intCtr, 3).Text = "44ADA" Then
                bln44ADA = True
            ElseIf sprNatureOfBusiness_Sheet1.Cells(intCtr, 3).Text = "44AE" Then
                bln44AE = True
            End If
        Next
        ' Income declared under a section needs at least one business row carrying that section
        ' code. 44AD is checked through txtTotal44AD, 44ADA through its gross receipts, and 44AE
        ' through whether the vehicle grid has any rows.
        If Val(txtTotal44AD.Text) > 0 And Not bln44AD Then
            strError = "Business Income 44AD is available but Nature of business code not selected."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprNatureOfBusiness"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If Val(txtGTO44ADA.Text) > 0 And Not bln44ADA Then
            strError = "Business Income 44ADA is available but Nature of business code not selected."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprNatureOfBusiness"

            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If spr44AE_Sheet1.NonEmptyRowCount > 0 And Not bln44AE Then
            strError = "Business Income 44AE is available but Nature of business code not selected."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 6
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprNatureOfBusiness"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        For intCtr = 0 To sprTaxPayment_Sheet1.NonEmptyRowCount - 1
            ' The BSR code must have at least 7 characters after trimming. A 6-digit code or a
            ' blank cell is reported, while a longer code passes.
            If sprTaxPayment_Sheet1.Cells(intCtr, 1).Text = "" Or Len(Trim(sprTaxPayment_Sheet1.Cells(intCtr, 1).Text)) < 7 Then
                strError = "TAX PAYMENT : Please give the BSR Code of the Bank in Row No. " & intCtr + 1 & " of Schedule IT. BSR Code shoulde be 7 digit code. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTaxPayment"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

            If Not IsDate(sprTaxPayment_Sheet1.Cells(intCtr, 2).Text) Then
                strError = "TAX PAYMENT :Please give the correct date of deposit in Row No. " & intCtr + 1 & " of Schedule IT. If not applicable leave the Table blank no need to give zero"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTaxPayment"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

            If IsDate(sprTaxPayment_Sheet1.Cells(intCtr, 2).Text) Then
                ' CDate("31/03/2023") is parsed by the current culture, so these checks assume a
                ' day-first date format. Advance tax deposited after that date is reported.
                If sprTaxPayment_Sheet1.Cells(intCtr, 0).Text = "Advance Tax" And CDate(sprTaxPayment_Sheet1.Cells(intCtr, 2).Text.ToString) > CDate("31/03/2023") Then
                    strError = "TAX PAYMENT :Please give the correct date of deposit in Row No. " & intCtr + 1 & " of Schedule IT.Adv Tax date of deposit is between 01/04/2022 and 31/03/2023."
                    sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                    sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTaxPayment"
                    Call WriteErrorFile(lintRow, strError)
                    lintRow = lintRow + 1
                End If
                ' Self-assessment tax dated before 31/03/2023 is reported. A deposit dated exactly
                ' 31/03/2023 passes, because the comparison is strict.
                If sprTaxPayment_Sheet1.Cells(intCtr, 0).Text = "SA Tax" And CDate(sprTaxPayment_Sheet1.Cells(intCtr, 2).Text.ToString) < CDate("31/03/2023") Then
                    strError = "TAX PAYMENT :Please give the correct date of deposit in Row No. " & intCtr + 1 & " of Schedule IT. SA Tax date of deposit is after 31/03/2023 for A.Y 2023-24"
                    sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                    sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTaxPayment"
                    Call WriteErrorFile(lintRow, strError)
                    lintRow = lintRow + 1
                End If
            End If
            ' The challan serial number must have between 1 and 5 characters.
            If sprTaxPayment_Sheet1.Cells(intCtr, 3).Text = "" Or sprTaxPayment_Sheet1.Cells(intCtr, 3).Text.Length > 5 Then
                strError = "Tax Payments-Row(" & (intCtr + 1) & ")  --  Challan Sr. No. should not be Blank or upto 5 Character only."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTaxPayment"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

        Next
        ' Each filled salary-TDS row needs the employer's TAN and name. Their format is not
        ' checked.
        For intRow As Integer = 0 To sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
            If sprTDSOnSalary_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  --  TAN of Employer should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDSOnSalary"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If sprTDSOnSalary_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  --  Name of Employer should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDSOnSalary"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        Next

        Dim dbltotInc As Double = 0
        Dim dbltotDed As Double = 0
        For intRow As Integer = 0 To sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1
            If sprTDSOnOthThanSal_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "TDS Other than Salary-Row(" & (intRow + 1).ToString & ")  --  TAN of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDSOnOthThanSal"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

            ' A row that shows tax above zero in column 2 but no year in column 1 is reported.
            ' Rows with no tax amount are not checked for the year.
            If Val(sprTDSOnOthThanSal_Sheet1.Cells(intRow, 2).Value) > 0 And Val(sprTDSOnOthThanSal_Sheet1.Cells(intRow, 1).Value) = 0 Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  --  Enter Financial Year in which TDS deducted."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDSOnOthThanSal"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If sprTDSOnOthThanSal_Sheet1.Cells(intRow, 6).Text = "" Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  select Income head."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDSOnOthThanSal"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1

            End If

            ' The gross amount in column 5 must not be negative. Zero is allowed.
            If Val(sprTDSOnOthThanSal_Sheet1.Cells(intRow, 5).Value) < 0 Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  Gross Amount Negative not alllowed."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 6
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDSOnOthThanSal"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        Next

        ' The two accumulators are reused to total gross amounts by income-head text. "from Exempt
        ' Income" rows are summed into dbltotInc and "from House Property" rows into dbltotDed.
        dbltotInc = 0
        dbltotDed = 0
        For intRow As Integer = 0 To sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1
            If sprTDSOnOthThanSal_Sheet1.Cells(intRow, 6).Text = "from Exempt Income" Then
                dbltotInc = dbltotInc + Val(sprTDSOnOthThanSal_Sheet1.Cells(intRow, 5).Value)
            End If
            If sprTDSOnOthThanSal_Sheet1.Cells(intRow, 6).Text = "from House Property" Then
                dbltotDed = dbltotDed + Val(sprTDSOnOthThanSal_Sheet1.Cells(intRow, 5).Value)
            End If
        Next
        ' These totals cap TDS-linked gross amounts by their heads. For example, 80,000 of
        ' house-property gross against 60,000 of rent is reported.
        If dbltotInc > Val(txtExemptOth.Text) Then
            strError = "Gross Amount in TDS on Exempt Income should be not more than from Exempt Income."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDSOnOthThanSal"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If dbltotDed > Val(txtHPRent.Text) Then
            strError = "Gross Amount in TDS on House Propery should be not more than Gross Rent from House property."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDSOnOthThanSal"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        dbltotInc = 0
        ' The 26QC grid has the same checks one column further right: the year in column 2, tax in
        ' column 3, gross in column 6 and the head in column 7. dbltotInc is reset so that only
        ' 26QC amounts are counted here.
        For intRow As Integer = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
            If sprTDS26QC_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "TDS Other than Salary-Row(" & (intRow + 1).ToString & ")  --  TAN of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDS26QC"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

            If Val(sprTDS26QC_Sheet1.Cells(intRow, 3).Value) > 0 And Val(sprTDS26QC_Sheet1.Cells(intRow, 2).Value) = 0 Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  --  Enter Financial Year in which TDS deducted."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDS26QC"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If sprTDS26QC_Sheet1.Cells(intRow, 7).Text = "" Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  select Income head."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDS26QC"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1

            End If

            If Val(sprTDS26QC_Sheet1.Cells(intRow, 6).Value) < 0 Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  ross Amount Negative not allowed."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDS26QC"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            ' Unlike the text-based head test above, this compares the cell Value with the code
            ' "HP". Only those rows add to the house-property total checked against rent after the
            ' loop.
            If sprTDS26QC_Sheet1.Cells(intRow, 7).Value = "HP" Then
                dbltotInc = dbltotInc + Val(sprTDS26QC_Sheet1.Cells(intRow, 6).Value)
            End If
        Next
        If dbltotInc > Val(txtHPRent.Text) Then
            strError = "Gross Amount in TDS on House Propery should be not more than Gross Rent from House property."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTDS26QC"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        For intRow As Integer = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            If sprTCS_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "TCS - Row(" & (intRow + 1).ToString & ")  --  TAN of Collector should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTCS"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If sprTCS_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "TCS - Row(" & (intRow + 1).ToString & ")  --  Name of Collector should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 7
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprTCS"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        Next
        ' The cash-donation column 7 is compared with 2,000. A cash donation of 2,001 or more is
        ' reported, and exactly 2,000 passes.
        For intRow As Integer = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            If spr80GA_Sheet1.Cells(intRow, 7).Value > 2000 Then
                strError = "If Donation in cash is more than Rs.2000,80GA Deduction is not allowed."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 7).Value > 2000 Then
                strError = "If Donation in cash is more than Rs.2000,80GB Deduction is not allowed."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 7).Value > 2000 Then
                strError = "If Donation in cash is more than Rs.2000,80GC Deduction is not allowed."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 7).Value > 2000 Then
                strError = "If Donation in cash is more than Rs.2000,80GD Deduction is not allowed."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If

            If spr80GA_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 4).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            ' Compares the donee PAN with the verification PAN as exact text. If both are blank
            ' they are equal, so a blank donee PAN gets this finding as well as the blank-PAN one.
            If spr80GA_Sheet1.Cells(intRow, 5).Text = txtVerificationPAN.Text Then
                strError = "Donee PAN should not be same as verification PAN"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GA"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        Next
        ' The 50% without-limit donees get the same required-field and PAN-inequality checks as
        ' the grid above. Only the message text and the grid name in the tag differ.
        For intRow As Integer = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1

            If spr80GB_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 4).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 5).Text = txtVerificationPAN.Text Then
                strError = "Donee PAN should not be same as verification PAN"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GB"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        Next
        For intRow As Integer = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            If spr80GC_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 4).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 5).Text = txtVerificationPAN.Text Then
                strError = "Donee PAN should not be same as verification PAN"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GC"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        Next
        For intRow As Integer = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            If spr80GD_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "80G-50% deduction subject to qualifying limit Row(" & (intRow + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strError = "80G-50% deduction subject to qualifying limit Row(" & (intRow + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strError = "80G-50% deduction subject to qualifying limit Row(" & (intRow + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 4).Text = String.Empty Then
                strError = "80G-50% deduction subject to qualifying limit Row(" & (intRow + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strError = "80G-50% deduction subject to qualifying limit Row(" & (intRow + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 5).Text = txtVerificationPAN.Text Then
                strError = "Donee PAN should not be same as verification PAN"
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 8
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "spr80GD"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        Next
        ' Reports tax payable above zero while Val reads the total income as 0, which also covers
        ' a blank total.
        If Val(txtTotalIncome.Text) = 0 And Val(txtTaxPayableIncome.Text) > 0 Then
            strError = "Tax computation has been disclosed but Gross Total Income is nil."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtTotalIncome"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' Math.Round uses banker's rounding by default. A turnover of 1,000,000 gives 80,000, so a
        ' declared 79,999 is reported. Here the 8% minimum applies to other receipts.
        If Math.Round(Val(txtGTOother.Text) * 0.08) > Val(txtGTO8Per.Text) Then
            strError = "Total Presumptive income u/s 44AD is less than 8% of Gross Turnover or Gross Receipts."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtGrossInc44AD"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' 6% of receipts through banking channels: 1,250,005 × 0.06 = 75,000.3, which rounds to
        ' 75,000. A declared 75,000 therefore passes, and 74,999 is reported.
        If Math.Round(Val(txtGTOaccount.Text) * 0.06) > Val(txtGTO6Per.Text) Then
            strError = "Presumptive Income u/s 44AD is less than 6% of Gross Receipts through a/c payee cheque or a/c payee bank draft or bank electronic clearing system received."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtGTO6Per"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' A 50% minimum for 44ADA: 4,000,001 × 0.5 = 2,000,000.5. Banker's rounding gives
        ' 2,000,000, so that figure is accepted.
        If Math.Round(Val(txtGTO44ADA.Text) * 0.5) > Val(txt44ADA.Text) Then
            strError = "Presumptive Income u/s 44ADA is less than 50% of Gross Receipts."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txt44ADA"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' The income declared for each receipt type must not exceed the receipts it is drawn from.
        ' Both 44AD pairs are checked.
        If Val(txtGTOother.Text) < Val(txtGTO8Per.Text) Then
            strError = "Income u/s 44AD is more than the Gross Receipts."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtGTO8Per"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If Val(txtGTOaccount.Text) < Val(txtGTO6Per.Text) Then
            strError = "Income u/s 44AD is more than the Gross Receipts."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtGTO8Per"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' Both 44AD receipt types added together must not exceed 20,000,000 (2 crore). 44ADA
        ' receipts have a separate limit of 5,000,000.
        If Val(txtGTOaccount.Text) + Val(txtGTOother.Text) > 20000000 Then
            strError = "Total Gross turnover or gross receipts u/s 44AD is greater than 2 crore"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtGTO8Per"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If Val(txtGTO44ADA.Text) > 5000000 Then
            strError = "Total Gross turnover or gross receipts u/s 44ADA is greater than 50 lakh."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 5
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtGTO44ADA"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' Gross total income must equal salary, business, house-property and other-sources income
        ' added together. For example, 300,000 + 500,000 − 20,000 + 40,000 requires 820,000.
        If Val(txtGrossTotalIncome.Text) <> Val(txtSalIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtHouseIncome.Text) + Val(txtOtherIncom.Text) Then
            strError = "Total of Business+ Salary+House Propery+Other Sources should be equql to Gross Salary"
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtGrossTotalIncome"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        If Val(txtTCSPaid.Text) <> Val(txtTCSTotAmtClaimed.Text) Then
            strError = "TCS Claimed should be equal to Schedule TCS."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 3
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtTDSPaid"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' For a self-occupied property, a house-property loss deeper than 200,000 is reported.
        ' −200,000 itself passes, and −200,001 does not.
        If Val(txtHouseIncome.Text) < -200000 And cboHPType.Text = "Self Occupied" Then
            strError = "House Property is Self occupied,loss from HP is more then 2 lakhs."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtHouseIncome"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' A blank property type is treated like self-occupied here. Any rent or municipal tax
        ' above zero is then reported.
        If (cboHPType.Text = "Self Occupied" Or cboHPType.Text = "") And (Val(txtHPRent.Text) > 0 Or Val(txtHPMuncipal.Text) > 0) Then
            strError = "If Property is Self Occupied then Gross rent received/ receivable/ letable value and Tax paid to local authorities should be Zero."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtHouseIncome"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' Any return code that does not begin with "21" is rejected, so this method accepts only
        ' updated returns.
        If Not cboReturnCode.Text.StartsWith("21") Then
            strError = "Please select return filing code 21-139(8A) for Updated Return."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "cboReturnCode"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        ' The ITR-U Aadhaar field follows the same rule as the personal one: optional, but exactly
        ' 12 characters when filled.
        If txtITRUAdhaarNo.Text <> "" AndAlso Len(txtITRUAdhaarNo.Text) <> 12 Then
            strError = "ITR-U Gen: Personal Information  --  please enter the 12 digit valid Aadhar No."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtITRUAdhaarNo"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' At least one row of updated-return reasons must be filled in.
        If sprITRUReasons_Sheet1.NonEmptyRowCount = 0 Then
            strError = "ITR-U Gen: If ITR-U Gen Sr.No 10 please select item from List."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprExemptIncome"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' If the combo answers "No", the income from the last valid return must be zero or blank.
        If cboITRUAssyr.Text = "No" And Val(txtITRUtotInconLastValidRet.Text) > 0 Then
            strError = "PartB-ATI: If ITR-U Gen Sr.No 5 is No then ITR-U Part-B ATI 1B should be zero."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprExemptIncome"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        For intCtr = 0 To sprITRUReasons_Sheet1.NonEmptyRowCount - 1
            ' Reason rows whose Value is 5 or 6 and whose text is not "Others" require a Yes/No in
            ' cboITRU12. Each such row adds its own finding.
            If sprITRUReasons_Sheet1.Cells(intCtr, 0).Text <> "Others" AndAlso (sprITRUReasons_Sheet1.Cells(intCtr, 0).Value = 5 Or sprITRUReasons_Sheet1.Cells(intCtr, 0).Value = 6) AndAlso cboITRU12.Text = "" Then
                strError = "ITR-U Gen: Please select Yes/No in SrNo. 12."
                sprValidation_Sheet1.Cells(lintRow, 0).Tag = 9
                sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprExemptIncome"
                Call WriteErrorFile(lintRow, strError)
                lintRow = lintRow + 1
            End If
        Next

        If cboITRUTaxReturn.Text = "" Then
            strError = "ITR-U Gen: Please select Option in  Sr.No.11. Are you filing the updated return during the period."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprExemptIncome"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If

        If cboITRUpdatingInc.Text = "" Then
            strError = "ITR-U Gen: Please select Option in  Sr.No.9."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 9
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "sprExemptIncome"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' The refundable amount must not exceed the refund claimed earlier. For example, 12,000
        ' against 10,000 is reported.
        If Val(txtITRUAmtRefundable.Text) > Val(txtITRURefundClaimed.Text) Then
            strError = "ITR-U PartA-TI:Amount @ SrNo 4 cannot be greater than Amount @  Sr.No.6i."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtITRURefundClaimed"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' Any tax still due above zero is recorded as a finding. It therefore counts against a
        ' clean result like every other finding.
        If Val(txtITRUTaxDue.Text) > 0 Then
            strError = "ITR-U PartA-TI:Tax Payable is available."
            sprValidation_Sheet1.Cells(lintRow, 0).Tag = 10
            sprValidation_Sheet1.Cells(lintRow, 1).Tag = "txtITRUTaxDue"
            Call WriteErrorFile(lintRow, strError)
            lintRow = lintRow + 1
        End If
        ' Pass or fail is decided by whether the validation sheet has any non-empty row after this
        ' run's checks, not by the value of lintRow.
        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then
            blnNoValidation = False
        End If
        ' Only the combinations handled below produce output. intButton 0 with findings shows
        ' nothing further and leaves the findings in the grid.
        If blnNoValidation = True And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ComputationDetails()
        ElseIf blnNoValidation = False And intButton = 1 Then
            ' filePath is the form-level path that the message reports as already holding the
            ' generated JSON. SelectTab(11) switches the tab control to index 11.
            MsgBox("Json File Generated in " & filePath & " but Error found During Validation.", MsgBoxStyle.Critical)
            TabControl1.SelectTab(11)
        ElseIf blnNoValidation = True And intButton = 1 Then
            MessageBox.Show("Json Generated Successfully", "GalreRen IT A.Y. " & TPITRMod1.strAY)
            ' Passes the form code "4U" and the generated file path to
            ' JsonValidationSW.ITRSelection. This happens only on a clean run of the JSON path.
            Dim objJson As New JsonValidationSW
            objJson.ITRSelection("4U", filePath)

            ' Runs ComputationDetails after the JSON handling, as the validate-only path also does
            ' on success.
            ComputationDetails()
            If Val(txtITRUTaxDue.Text) > 0 Then
                MsgBox("Json File is a valid Json File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & vbCrLf & "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical)
            Else
                MsgBox("Json File Genarated is a Valid Json File." & vbCrLf & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information)
            End If
            ' The click handler is called directly with Nothing for both sender and event
            ' arguments. It runs only while blnNonAck is False.
            If blnNonAck = False Then
                PicNonEReturnAckno_Click(Nothing, Nothing)
            End If
        End If

    End Sub

#End Region
End Class
