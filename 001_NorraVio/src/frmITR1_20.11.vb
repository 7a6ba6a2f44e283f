' Checks the data entered on the return form against a fixed series of rules, writes one message
' for each rule that fails, and then either runs the computation or reports on the XML file that
' was generated. CheckXMLFileForValidation reads the text boxes, combo boxes and FarPoint grid
' sheets of this form, along with the first row of dtAssesseeInfo. Each failure is written to the
' next free row of sprValidation_Sheet1 through WriteErrorFile, and Cnt points at that row. After
' every check has run, the method counts the non-empty rows of that sheet to decide between a
' success path and a path that shows the errors. The success path can call ComputationDetails,
' XMLValidation.ITRSelection, the acknowledgement click handler and the background worker bw, in
' that order.
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Math
Imports System.ComponentModel

Imports Word = Microsoft.Office.Interop.Word

Imports MyInfo
Imports ElvaTec
Imports FarPoint.Win
Imports mshtml
Imports FarPoint.Win.Spread
Imports SHDocVw

Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intButton selects the caller's path: 0 means validate only, and 1 means an XML file has
    ''' already been written to filePath. Every check always runs, whatever fails earlier, so one
    ''' pass reports every problem at once. Each failure stores an integer group number in the row's
    ''' column 0 Tag and a control or grid name in its column 1 Tag, then passes the same row index
    ''' and message to WriteErrorFile.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal intButton As Int16)
        Dim strError As String
        Dim Cnt As Integer
        Dim dblCheck, dblCheck1 As Double
        Dim blnNXMLFile As Boolean = True
        ' The previous run's messages must be removed first, because the final decision rests on
        ' NonEmptyRowCount of this sheet; stale rows would make a corrected return still fail.
        ' ClearRange takes a start row and column followed by a row count and a column count, and
        ' dataOnly False clears more than just the values.
        sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount, False)
        ' The sheet is resized to a fixed 50 rows and 2 columns after clearing, and every check
        ' below writes into rows indexed by Cnt.
        sprValidation_Sheet1.RowCount = 50
        sprValidation_Sheet1.ColumnCount = 2

        ' Cnt is the index of the next free row in the validation sheet. Each check sets both Tags
        ' and calls WriteErrorFile on row Cnt before incrementing it, so the tags and the message
        ' land on the same row.
        Cnt = 0

        dblCheck = 0

        ' Only a message box is shown here; nothing is written to the validation sheet, so a "Yes"
        ' answer on the assessee record does not by itself stop the XML from being treated as
        ' valid.
        If dtAssesseeInfo.Rows(0).Item("AssDirector").ToString <> "No" Then
            MessageBox.Show("'This ITR is not Applicable for an Assessee either Director in a company or has invested in unlisted equity shares.'" & vbCrLf & " For Update, please Go to Assessee Index (Main Screen) and click on 'Update All Assessee' link after that select Yes/No in last column.")
        End If

        'Part A Personal Info
        If (dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString <> "Resident") Then
            ' Residential status comes from dtAssesseeInfo, not from a control on this form, but
            ' the row's control Tag points at txtLastName so that it still names a field on this
            ' form.
            strError = "PERSONAL INFORMATION : ITR applicable only for Resident."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtLastName"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' The required personal fields below are tested only for an exact empty string. A value
        ' made only of spaces passes these checks, unlike the acknowledgement number check further
        ' down, which trims first.
        If txtLastName.Text = String.Empty Then
            strError = "PERSONAL INFORMATION : Last Name or Surname should not be blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtLastName"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        If txtPAN.Text = String.Empty Then
            strError = "Part A Personal Information  --  PAN should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtPAN"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        If txtAddress1.Text = String.Empty Then
            strError = "Part A Personal Information  --  Flat/Door/Block No. should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtAddress1"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        If txtAddress4.Text = String.Empty Then
            strError = "Part A Personal Information  --  Area or Locality should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtAddress4"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        If txtCity.Text = String.Empty Then
            strError = "Part A Personal Information  --  Town/City/District should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtCity"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        If cboState.Text = String.Empty Then
            strError = "Part A Personal Information  --  State should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboState"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        If txtPIN.Text = String.Empty Then
            strError = "Part A Personal Information  --  PIN should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtPIN"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        If txtMobileNo1.Text = String.Empty Then
            strError = "Part A Personal Information  --  Mobile No. should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtMobileNo1"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        If txtEmail.Text = String.Empty Then
            strError = "Part A Personal Information  --  Email-id should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtEmail"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' IsDate accepts any string that converts to a date under the current culture, so a blank
        ' or partly filled masked date fails here.
        If Not IsDate(mskDOB.Text) Then
            strError = "Part A Personal Information  --  Date of Birth should be valid date"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "mskDOB"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        If cboEmployerCategory.Text = String.Empty Then
            strError = "Part A Personal Information  --  Employer Category should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboEmployerCategory"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' Val reads the leading numeric part of a string and gives 0 for an empty box, so a blank
        ' professional tax box never triggers this rule.
        If cboEmployerCategory.Text = "NA" And Val(txtSal16iiiDed.Text) > 0 Then
            strError = "Professional Tax not Applicable for Employer Category 'NA'."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboEmployerCategory"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        'Part A Filing Status
        If cboReturnCode.Text = String.Empty Then
            strError = "Part A Filling Status  --  Return File Section should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboReturnCode"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        If cboReturnType.Text = String.Empty Then
            strError = "Part A Filling Status  --  Return Type should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboReturnType"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' These two checks apply only when the return code text matches this exact literal. Any
        ' other code text skips them.
        If cboReturnCode.Text = "17-Revised u/s 139(5)" Then
            ' Trim makes an acknowledgement number made only of spaces count as missing.
            If Trim(txtAcknowNo.Text) = "" Then
                strError = "Part A Personal Information - Enter Original Return File Acknowledgement no in case of Revised Return."
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtAcknowNo"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            ' The original filing date must convert to a date. An empty date box fails.
            If Not IsDate(txtRetDate.Text) Then
                strError = "Part A Personal Information - Enter Original Return File Date in case of Revised Return."
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtRetDate"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
        End If
        ' A revised-section code combined with the "Original" return type is reported in addition
        ' to any missing acknowledgement details above.
        If cboReturnType.Text = "Original" And cboReturnCode.Text = "17-Revised u/s 139(5)" Then
            strError = "Part A Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboReturnType"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Tax Computation
        If Val(txtTotalIncome.Text) > 500000 And Val(txt87A.Text) > 0 Then
            ' This fires only when both conditions hold. For example, a total income of 500001
            ' with any positive rebate is reported, while a total of exactly 500000 is not. This
            ' row uses group number 2.
            strError = "Assessee's total income is greater than Rs 500000/-, hence assessee cannot claim Rebate u/s 87A. Please refer section 87A of Income tax act, 1961"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtTotalIncome"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Laststep
        If cboSevenProvo.Text = "" Then
            ' The seventh-proviso answer must be chosen. An empty combo text is the only case
            ' reported here.
            strError = "General Info - Are you filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboSevenProvo"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' All of the high-value transaction checks are nested under the electricity answer being
        ' "Yes". If it is "No" or empty, the deposit and travel answers are not checked at all.
        If cboElectric.Text = "Yes" Then
            If cboDiposited1Crore.Text = "" Or cboTravelExpenses.Text = "" Or cboElectric.Text = "" Then
                strError = "General Info - Select Yes/No in deposited amount exceeding Rs. 1 / travel to a foreign country / consumption of electricity during the previous year?"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboElectric"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            ' A "Yes" answer needs an amount that reaches the threshold. For example, "Yes" with
            ' 9999999 is reported, while 10000000 passes. An empty amount box counts as 0 and is
            ' reported.
            If cboDiposited1Crore.Text = "Yes" And Val(txtDiposited1Crore.Text) < 10000000 Then
                strError = "General Info - deposited amount exceeding Rs. 1 crore."
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboElectric"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            ' A travel answer of "Yes" with less than 200000 is reported. For example, 150000
            ' fails and 200000 passes.
            If cboTravelExpenses.Text = "Yes" And Val(txtTravelExpenses.Text) < 200000 Then
                strError = "General Info - travel to a foreign country exceeding Rs. 2 Lakh."
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboTravelExpenses"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            ' An electricity amount of 95000 with "Yes" is reported; 100000 or more passes.
            If cboElectric.Text = "Yes" And Val(txtElectric.Text) < 100000 Then
                strError = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 0
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtElectric"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
        End If

        ' intRowNo is an Int16, so the loops that use it can index at most 32767 rows. intRow is a
        ' full Integer. dbltotal is reused below as a running sum for several grids, and once as a
        ' found/not-found flag.
        Dim intRowNo As Int16
        Dim intRow As Integer
        Dim dbltotal As Double = 0
        'Salary  --  Allowances
        For intRowNo = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
            dbltotal = dbltotal + Val(sprSalAllowance_Sheet1.Cells(intRowNo, 2).Value)
            If sprSalAllowance_Sheet1.Cells(intRowNo, 0).Text = "" Then
                strError = "Salary Detail: Select item from list in salary allowances in row no. " & (intRowNo + 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 1
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSalAllowance"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

        Next intRowNo
        ' The stored allowance total must equal the grid sum exactly, because Doubles are compared
        ' with <>. For example, rows of 12000 and 8000 need txtSalAllow to read 20000.
        If Val(txtSalAllow.Text) <> dbltotal Then
            strError = "Salary Detail: Salary allowances total Should be same as Total column."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSalAllowance"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        ' The message speaks of a 5000 limit, but the test reports any positive amount in this box
        ' when the employer category is "Others".
        If Val(txtSal16iiDed.Text) > 0 And cboEmployerCategory.Text = "Others" Then
            strError = "Salary Detail: Deduction claimed under section 16 cannot be more than Rs.5000 in case of assessee is not a government or a PSU employee."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtSal16iiDed"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' Pensioners may not claim the professional-tax amount. Note that this row's Tag names
        ' txtSalDed, not the box being tested.
        If cboEmployerCategory.Text = "Pensioners" And Val(txtSal16iiiDed.Text) > 0 Then
            strError = "Salary Detail: Professional tax u/s 16(iii) will not be allowed for Pensioners"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtSalDed"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'House Property 
        If Val(txtHPMuncipal.Text) > 0 And Val(txtHPRent.Text) = 0 Then
            ' Municipal tax without any rent or letable value is reported. A positive tax with an
            ' empty rent box fails, because Val("") is 0.
            strError = "House Property: Gross rent received/ receivable/ letable value is zero or null and assessee is claiming municipal tax."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtHPMuncipal"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' A let-out property must show a nonzero letable value.
        If Val(txtHPRent.Text) = 0 And cboHPType.Text = "Let Out" Then
            strError = "House Property: If house property type let out then annual lettable value should be greater than."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtHPRent"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' A loss beyond 200000 is reported only when the type is not "Let Out", and this includes
        ' an empty type. For example, -250000 on a self-occupied property fails, while -200000
        ' passes.
        If Val(txtHouseIncome.Text) < -200000 And cboHPType.Text <> "Let Out" Then
            strError = "House Property is Self occupied,loss from HP is more then 2 lakhs."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtHouseIncome"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' SelectedIndex is -1 when nothing is chosen, so both "no selection" and any item other
        ' than the first are reported when rent or municipal tax is nonzero. The message implies
        ' that the first list item is the let-out choice.
        If cboHPType.SelectedIndex <> 0 And (Val(txtHPRent.Text) <> 0 Or Val(txtHPMuncipal.Text) <> 0) Then
            strError = "If Rent receive or muncipal tax paid then select House Property is let out. "
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboHPType"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' This separately reports a missing type when rent, annual value or interest holds a
        ' nonzero amount. With no selection and nonzero rent, both this message and the one above
        ' are written.
        If cboHPType.Text = "" And (Val(txtHPRent.Text) <> 0 Or Val(txtHPAnnu.Text) <> 0 Or Val(txtHpInterest.Text) <> 0) Then
            strError = " Please select type of House Property."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboHPType"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Other Sources Info
        dbltotal = 0
        ' Same pattern as the allowance grid: column 2 is summed and column 0 must name the income
        ' item.
        For intRowNo = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            dbltotal = dbltotal + Val(sprOS_Sheet1.Cells(intRowNo, 2).Value)
            If sprOS_Sheet1.Cells(intRowNo, 0).Text = "" Then
                strError = "Other Sources : Select Item from list in row no. " & (intRowNo + 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 1
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprOS"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

        Next intRowNo
        ' The reported income is compared with the grid sum minus the deduction in txtDed57iia.
        ' For example, rows of 10000 and 5000 with a deduction of 3000 require txtOtherIncome to
        ' be 12000.
        If Val(txtOtherIncome.Text) <> dbltotal - Val(txtDed57iia.Text) Then
            strError = "Other Sources : Total should be same as sheet total."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprOS"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Schedule Bank
        dbltotal = 0
        ' With no bank rows this error is written, dbltotal stays 0, and the refund-account check
        ' below also fires, so an empty bank grid produces two messages.
        If sprSchBA_Sheet1.NonEmptyRowCount = 0 Then
            strError = "Please Provide Bank Details."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 3
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSchBA"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        Else
            ' The three IFSC tests form one ElseIf chain, so each row reports at most one IFSC
            ' problem. Only an empty code is reported as missing, even if its other cells are
            ' filled.
            For intRowNo = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
                If sprSchBA_Sheet1.Cells(intRowNo, 0).Text = "" Then
                    strError = "Please Provide IFSC in Bank Detail Row No. " & (intRowNo + 1).ToString
                    sprValidation_Sheet1.Cells(Cnt, 0).Tag = 3
                    sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSchBA"
                    WriteErrorFile(Cnt, strError)
                    Cnt = Cnt + 1
                ElseIf Len(sprSchBA_Sheet1.Cells(intRowNo, 0).Text) <> 11 Then
                    strError = "Please Provide IFSC 11 Character in Bank Detail Row No. " & (intRowNo + 1).ToString
                    sprValidation_Sheet1.Cells(Cnt, 0).Tag = 3
                    sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSchBA"
                    WriteErrorFile(Cnt, strError)
                    Cnt = Cnt + 1
                ElseIf Mid(sprSchBA_Sheet1.Cells(intRowNo, 0).Text, 5, 1) <> "0" Then
                    strError = "Please Provide IFSC Code fifth character should be Zero in Bank Detail Row No " & (intRowNo + 1).ToString
                    sprValidation_Sheet1.Cells(Cnt, 0).Tag = 3
                    sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSchBA"
                    WriteErrorFile(Cnt, strError)
                    Cnt = Cnt + 1
                End If
                If sprSchBA_Sheet1.Cells(intRowNo, 1).Text = "" Then
                    strError = "Please Provide Bank Name in Bank Detail Row No. " & (intRowNo + 1).ToString
                    sprValidation_Sheet1.Cells(Cnt, 0).Tag = 3
                    sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSchBA"
                    WriteErrorFile(Cnt, strError)
                    Cnt = Cnt + 1
                End If
                If sprSchBA_Sheet1.Cells(intRowNo, 2).Text = "" Then
                    strError = "Please Provide A/c No in Bank Detail Row No. " & (intRowNo + 1).ToString
                    sprValidation_Sheet1.Cells(Cnt, 0).Tag = 3
                    sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSchBA"
                    WriteErrorFile(Cnt, strError)
                    Cnt = Cnt + 1
                End If
                ' Column 3 holds the refund-account choice for each row, and any row left blank is
                ' reported.
                If sprSchBA_Sheet1.Cells(intRowNo, 3).Text = "" Then
                    strError = "Please Provide Select Account for Refund Credit Bank Detail Row No. " & (intRowNo + 1).ToString
                    sprValidation_Sheet1.Cells(Cnt, 0).Tag = 3
                    sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSchBA"
                    WriteErrorFile(Cnt, strError)
                    Cnt = Cnt + 1
                End If
                ' dbltotal acts here as a flag. It becomes 1 once any row's refund choice is
                ' "Yes", and it is not a sum.
                If sprSchBA_Sheet1.Cells(intRowNo, 3).Text = "Yes" Then dbltotal = 1
            Next intRowNo
        End If
        ' Reports that no row was marked "Yes" for the refund credit, whether or not any bank rows
        ' exist.
        If dbltotal = 0 Then
            strError = "Please Provide Select Account for Refund Credit Bank Detail"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 3
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSchBA"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Gross Total Income 
        If Val(txtGrossTotalIncome.Text) <> Val(txtSalIncome.Text) + Val(txtHouseIncome.Text) + Val(txtOtherIncome.Text) Then
            ' Gross total must equal salary plus house property plus other sources, and a house
            ' property loss lowers it. For example, 600000 + (-50000) + 20000 requires 570000.
            strError = "Gross Total Income is not equal to the Total of Incomes from Salary, House Property & Other Sources."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtGrossTotalIncome"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Taxes Paid  --  TDS
        If Val(txtTDSPaid.Text) <> Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text) Then
            ' Total TDS paid must equal salary TDS, plus non-salary TDS, plus the 26QC TDS. Those
            ' three boxes are checked against their own grids below.
            strError = "Total TDS Paid should be equal to Schedule TDS."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtTDSPaid"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' Total tax payments must equal advance tax plus self-assessment tax. The same total is
        ' checked against the payments grid further down.
        If Val(txtTotAdvTxAmt.Text) <> Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) Then
            strError = "Taxes Paid  --  Total of Adv.Tax and SATax in  should be equal to Total of Amount of Taxpayment"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtTotAdvTxAmt"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        If Val(txtTDSPaid.Text) <> Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text) Then
            strError = "Taxes Paid  --  Total of TDS   should be equal to Total of Amount of TDS16A, TDS16AB and TDS26QC"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtTDSPaid"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Schedule TDS-1 Details of Tax Deducted at Source 
        dbltotal = 0
        ' Schedule TDS1 needs the employer TAN in column 0 and the employer name in column 1 for
        ' each row. Column 3 holds the tax deducted, which is summed. Column 2 is read later as
        ' the salary amount.
        For intRow = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
            If sprTDS16AB_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  --  TAN of Employer should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS16AB"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

            If sprTDS16AB_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  --  Name of Employer should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS16AB"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            ' Accumulates salary TDS across all rows so that the sum can be compared with the form
            ' total after the loop.
            dbltotal = dbltotal + Val(sprTDS16AB_Sheet1.Cells(intRow, 3).Value)
        Next intRow
        ' The grid sum must match the salary TDS box exactly, and this box also feeds the total
        ' TDS check above.
        If dbltotal <> Val(txtTotTaxDeductedFrmSal.Text) Then
            strError = "Schedule TDS1: Salary TDS should be same as Sheet total."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS16AB"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Schedule TDS-2
        dbltotal = 0
        ' Schedule TDS2 per row: column 0 is the TAN, column 1 the name, column 2 the amount
        ' subject to deduction, column 3 the year, column 4 the tax deducted and column 5 the
        ' amount claimed.
        For intRow = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            ' Any length other than 10 is reported, not only an empty value, so a 9-character TAN
            ' produces the "should not be Blank" message.
            If Len(sprTDS16A_Sheet1.Cells(intRow, 0).Text) <> 10 Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  --  TAN of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS16A"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

            If sprTDS16A_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  --  Name of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS16A"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

            ' Only a negative amount subject to deduction is rejected. Zero is allowed.
            If Val(sprTDS16A_Sheet1.Cells(intRow, 2).Value) < 0 Then
                strError = "Non-salary TDS-Row(" & (intRow + 1).ToString & ")  --  Negative Amount no allowed"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS16A"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

            ' The suggested default year is one less than the first four characters of strAY. If
            ' strAY starts with 2021, the message suggests 2020. A strAY that does not start with
            ' digits gives -1, because Val returns 0.
            If sprTDS16A_Sheet1.Cells(intRow, 3).Text = "" Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  --  Enter Financial Year in which TDS deducted.Default is." & (Val(Strings.Left(strAY, 4)) - 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS16A"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

            ' The deducted tax cannot exceed the amount it was deducted from. For example, 5000
            ' deducted on 4000 is reported.
            If Val(sprTDS16A_Sheet1.Cells(intRow, 2).Value) < Val(sprTDS16A_Sheet1.Cells(intRow, 4).Value) Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  --  Amount which is subject to tax deduction should not be less than the amount of the deduction"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS16A"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            ' The full deducted amount must be claimed in the same year. A row with 5000 deducted
            ' and 3000 claimed is reported.
            If Val(sprTDS16A_Sheet1.Cells(intRow, 4).Value) <> Val(sprTDS16A_Sheet1.Cells(intRow, 5).Value) Then
                strError = "Schedule TDS2: Total Tax Deducted and Claimed for this year should be same in Row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS16A"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            dbltotal = dbltotal + Val(sprTDS16A_Sheet1.Cells(intRow, 5).Value)
        Next intRow
        ' The claimed column, not the deducted column, is summed and must equal txtTotAmtClaimed.
        If dbltotal <> Val(txtTotAmtClaimed.Text) Then
            strError = "Schedule TDS2: TDS should be same as Sheet total."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS16A"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Schedule TDS-3
        dbltotal = 0
        ' Schedule TDS3 columns: 0 is the tenant PAN, 2 the name, 3 the amount, 4 the year, 5 the
        ' tax deducted and 6 the tax claimed. Column 1 is not checked here.
        For intRow = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
            ' As with the TAN above, any length other than 10 is reported under the blank message.
            If Len(sprTDS26QC_Sheet1.Cells(intRow, 0).Text) <> 10 Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  --  PAN of Tenant should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS26QC"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If sprTDS26QC_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strError = "TDS-Row(" & (intRow + 1).ToString & ")  --  Name of Tenant should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS26QC"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If Val(sprTDS26QC_Sheet1.Cells(intRow, 3).Value) < 0 Then
                strError = "TDs from 26QC -Row(" & (intRow + 1).ToString & ")  --  Negative Amount no allowed"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS26QC"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If sprTDS26QC_Sheet1.Cells(intRow, 4).Text = "" Then
                strError = "TDS26QC - Row(" & (intRow + 1).ToString & ")  --  Enter Financial Year in which TDS deducted.Default is." & (Val(Strings.Left(strAY, 4)) - 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS26QC"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

            ' Deducted and claimed must be equal in every row, and the claimed column 6 feeds the
            ' sheet total.
            If Val(sprTDS26QC_Sheet1.Cells(intRow, 5).Value) <> Val(sprTDS26QC_Sheet1.Cells(intRow, 6).Value) Then
                strError = "Schedule TDS3: Total Tax Deducted and Claimed for this year should be same in Row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS16A"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            dbltotal = dbltotal + Val(sprTDS26QC_Sheet1.Cells(intRow, 6).Value)
        Next intRow
        ' The claimed total must equal txtTDS26QC, which also takes part in the total TDS check
        ' above.
        If dbltotal <> Val(txtTDS26QC.Text) Then
            strError = "Schedule TDS3: TDS should be same as Sheet total."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTDS16A"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Schedule TCS 
        For intRow = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            ' TCS rows need a 10-character TAN in column 0, a name in column 1 and the collection
            ' year in column 3. No total is compared for this grid.
            If Len(sprTCS_Sheet1.Cells(intRow, 0).Text) <> 10 Then
                strError = "TCS-Row(" & (intRow + 1).ToString & ")  --  TAN of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTCS"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

            If sprTCS_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "TCS-Row(" & (intRow + 1).ToString & ")  --  Name of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTCS"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

            If Val(sprTCS_Sheet1.Cells(intRow, 2).Value) < Val(sprTCS_Sheet1.Cells(intRow, 2).Value) Then
                strError = "TCS-Row(" & (intRow + 1).ToString & ")  --  Amount which is subject to Tax Collection should not be less than the amount of the Tax Collected"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTCS"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

            ' Only an empty year is reported. The YYYY format named in the message is not tested.
            If sprTCS_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strError = "TCS-Row(" & (intRow + 1).ToString & ")  --  Tax Collected Year in YYYY format (4 character og Financial Year)"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTCS"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

        Next intRow

        'Schedule Advance Tax Payments
        dbltotal = 0
        ' Tax payment rows: column 1 is the BSR code, column 2 the credit date, column 3 the
        ' challan serial number and column 4 the amount, which is summed.
        For intRow = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
            ' The BSR code must be exactly 7 characters long. Both a blank code and an 8-character
            ' code produce this message.
            If Len(sprTxPayment_Sheet1.Cells(intRow, 1).Text) <> 7 Then
                strError = "Tax Payments-Row(" & (intRow + 1).ToString & ")  --  BSR Code should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTxPayment"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If sprTxPayment_Sheet1.Cells(intRow, 2).Text = "" Then
                strError = "Tax Payments-Row(" & (intRow + 1).ToString & ")  --  Date of Credit should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTxPayment"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            ' The challan serial number must hold 1 to 5 characters. "123456" is reported and
            ' "12345" passes.
            If sprTxPayment_Sheet1.Cells(intRow, 3).Text = "" Or sprTxPayment_Sheet1.Cells(intRow, 3).Text.Length > 5 Then
                strError = "Tax Payments-Row(" & (intRow + 1).ToString & ")  --  Challan Sr. No. should not be Blank or upto 5 Character only."
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTxPayment"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            dbltotal = dbltotal + Val(sprTxPayment_Sheet1.Cells(intRow, 4).Value)
        Next intRow
        ' The grid sum must equal txtTotAdvTxAmt, which was already required to equal advance tax
        ' plus self-assessment tax.
        If Val(txtTotAdvTxAmt.Text) <> dbltotal Then
            strError = "Tax Payments- Sheet total should be same as total."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 4
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprTxPayment"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Schedule 80GGA 
        For intRowNo = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
            ' Every one of the seven 80GGA columns, from 0 to 6, must be non-empty in each row.
            ' Each missing cell writes its own message, so one bare row produces seven rows on the
            ' validation sheet.
            If spr80GGA_Sheet1.Cells(intRowNo, 0).Text = "" Then
                strError = "Schedule 80GGA: Select clause in row no." & (intRowNo + 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 7
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GGA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GGA_Sheet1.Cells(intRowNo, 1).Text = "" Then
                strError = "Schedule 80GGA: enter Donee name in row no." & (intRowNo + 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 7
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GGA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GGA_Sheet1.Cells(intRowNo, 2).Text = "" Then
                strError = "Schedule 80GGA: enter Address in row no." & (intRowNo + 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 7
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GGA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GGA_Sheet1.Cells(intRowNo, 3).Text = "" Then
                strError = "Schedule 80GGA: enter city/Town/District in row no." & (intRowNo + 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 7
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GGA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GGA_Sheet1.Cells(intRowNo, 4).Text = "" Then
                strError = "Schedule 80GGA: select state in row no." & (intRowNo + 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 7
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GGA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GGA_Sheet1.Cells(intRowNo, 5).Text = "" Then
                strError = "Schedule 80GGA: Pin in row no." & (intRowNo + 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 7
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GGA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GGA_Sheet1.Cells(intRowNo, 6).Text = "" Then
                strError = "Schedule 80GGA: enter PAN in row no." & (intRowNo + 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 7
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GGA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
        Next intRowNo

        'Schedule 80G
        For intRow = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' The four 80G grids (spr80GA to spr80GD) share one layout: name, address, city,
            ' state, PIN and donee PAN in columns 0 to 5. Each grid repeats the same required
            ' checks with its own message prefix.
            If spr80GA_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 4).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If

            ' The donee PAN is compared with the verification PAN exactly, case included. If both
            ' are empty, this fires together with the blank-PAN message, so a blank PAN on an
            ' unverified form is reported twice.
            If txtVerificationPAN.Text = spr80GA_Sheet1.Cells(intRow, 5).Text Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Donee PAN should not be same as Assessee PAN"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GA"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
        Next intRow

        ' The 50%, no-limit grid uses the same checks as above. Its donee-PAN message reuses the
        ' 100% wording but tags spr80GB.
        For intRow = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            If spr80GB_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GB"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GB"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GB"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GB"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 4).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GB"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strError = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GB"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If txtVerificationPAN.Text = spr80GB_Sheet1.Cells(intRow, 5).Text Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Donee PAN should not be same as Assessee PAN"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GB"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
        Next intRow
        ' The 100%, subject-to-limit grid, with the same six required columns and the PAN
        ' comparison.
        For intRow = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            If spr80GC_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GC"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GC"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GC"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GC"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 4).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GC"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strError = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GC"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If txtVerificationPAN.Text = spr80GC_Sheet1.Cells(intRow, 5).Text Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Donee PAN should not be same as Assessee PAN"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GC"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
        Next intRow

        ' The 50%, subject-to-limit grid, with the same checks. These rows and the cash checks
        ' below all use group number 6.
        For intRow = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            If spr80GD_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GD"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GD"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GD"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GD"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 4).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GD"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strError = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GD"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If txtVerificationPAN.Text = spr80GD_Sheet1.Cells(intRow, 5).Text Then
                strError = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Donee PAN should not be same as Assessee PAN"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GD"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
        Next intRow

        ' Cash donations above 2000 are reported. Exactly 2000 passes.
        If Val(txtTotalCashDonat80G.Text) > 2000 Then
            strError = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GD"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        ' The 80GGA cash limit is 10000. For example, 10001 is reported. This row uses group 6 and
        ' the spr80GD tag, like the 80G cash row above.
        If Val(txt80GGACash.Text) > 10000 Then
            strError = "Deduction u/s 80GGA is not allowed for donation made in cash above Rs. 10,000/-."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "spr80GD"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Deduction
        If cboDepPayInvClmUndDednVIA.Text = "" Then
            ' This yes/no answer must be given before the Schedule DI checks that follow can be
            ' judged.
            strError = "Deduction : Whether, you have made any investment/ deposit/ payments between 01.04.2020 to 30.06.2020 for the purpose of claiming any deduction under Part B of Chapter VIA?"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboDepPayInvClmUndDednVIA"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' "Yes" requires at least one Schedule DI row.
        If cboDepPayInvClmUndDednVIA.Text = "Yes" And sprSchDI_Sheet1.NonEmptyRowCount = 0 Then
            strError = "Deduction : You have made any investment between 01.04.2020 to 30.06.2020 and Schedule DI not Filled."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSchDI"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' When the answer is "Yes", a total deduction below the Schedule DI eligible total is
        ' reported. A total equal to or above it passes, despite the "same as" wording.
        If cboDepPayInvClmUndDednVIA.Text = "Yes" And Val(txtTotalDeduction.Text) < Val(txtEligibleAmountDedTotal.Text) Then
            strError = "Deduction : Deduction Allowable in Chapter VIA. should be Same as Schedule DI."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSchDI"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' "No" with any Schedule DI row filled is the opposite mismatch.
        If cboDepPayInvClmUndDednVIA.Text = "No" And sprSchDI_Sheet1.NonEmptyRowCount > 0 Then
            strError = "Deduction : You have not made any investment between 01.04.2020 to 30.06.2020 and Filled Schedule DI."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSchDI"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        'Chapter V-VI
        Dim blnCheck As Int16 = 0
        ' dblOStotal collects only savings account interest, which is needed for 80TTA. dblb10
        ' collects savings interest plus deposit interest, which is needed for 80TTB. Both are
        ' taken from the Other Sources grid by exact item text.
        Dim dblOStotal As Double = 0
        Dim dblb10 As Double = 0
        ' For example, savings interest of 8000 and deposit interest of 40000 give dblOStotal =
        ' 8000 and dblb10 = 48000.
        For intRowNo = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            If sprOS_Sheet1.Cells(intRowNo, 0).Text = "Interest from Saving Account" Then
                dblOStotal = dblOStotal + Val(sprOS_Sheet1.Cells(intRowNo, 2).Value)
                dblb10 = dblb10 + Val(sprOS_Sheet1.Cells(intRowNo, 2).Value)
            ElseIf sprOS_Sheet1.Cells(intRowNo, 0).Text = "Interest from Deposit(Bank/Post Office/Cooperative Society)" Then
                dblb10 = dblb10 + Val(sprOS_Sheet1.Cells(intRowNo, 2).Value)
            End If
        Next

        ' Each deduction row names a section in column 0. Column 2 is the amount claimed, and
        ' column 1 is also summed at the end of the loop.
        For intRow = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intRow, 0).Text = "" Then
                strError = "Deduction Chapter VIA : Please select section in row no. " & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprDeduction"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            ' The 80D amount may not exceed the eligible amount worked out on the 80D schedule.
            ' Any positive claim also needs both senior citizen flags answered.
            If sprDeduction_Sheet1.Cells(intRow, 0).Text = "80D" Then
                If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > Val(txtEligibleAmountOfDedn.Text) Then
                    strError = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not"
                    sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                    sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprDeduction"
                    WriteErrorFile(Cnt, strError)
                    Cnt = Cnt + 1
                End If
                If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0 Then
                    If cboSeniorCitizenFlag.Text = "" Or cboParentsSeniorCitizenFlag.Text = "" Then
                        strError = "Schedule 80D : Please select Yes/No."
                        sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                        sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprDeduction"
                        WriteErrorFile(Cnt, strError)
                        Cnt = Cnt + 1
                    End If
                End If
            End If
            ' From here on, a single ElseIf chain handles the section names, so each row enters at
            ' most one branch. The order decides which branch an 80TTA or 80TTB row takes.
            If sprDeduction_Sheet1.Cells(intRow, 0).Text = "80G" Then
                If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > Val(txtTotEligibleDonat80G.Text) And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0 Then
                    strError = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprValidation_Sheet1.Cells(Cnt, 0).Tag = 6
                    sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprDeduction"
                    WriteErrorFile(Cnt, strError)
                    Cnt = Cnt + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80GGA" Then
                ' Unlike 80G, the 80GGA claim must equal the schedule's eligible amount exactly,
                ' whether it is higher or lower.
                If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) <> Val(txt80GGAEligibleDon.Text) Then
                    strError = "Schedule 80GGA : Deduction 80GGA Amount in Chalp-VIA and Schedule 80GGA is not matching. Please check whether you have given 80GGA Details or not"
                    sprValidation_Sheet1.Cells(Cnt, 0).Tag = 7
                    sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprDeduction"
                    WriteErrorFile(Cnt, strError)
                    Cnt = Cnt + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCDEmployeeOrSE" And Val(txtSal.Text) * 0.1 + 10 < Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) Then
                If Val(txtSal.Text) * 0.1 + 10 < Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) Then
                    strError = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary."
                    sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                    sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprDeduction"
                    WriteErrorFile(Cnt, strError)
                    Cnt = Cnt + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCDEmployer" And cboEmployerCategory.Text = "Central Government" Then
                ' For a Central Government employer the limit rises to 14% plus 10. A salary of
                ' 600000 allows up to 84010.
                If Val(txtSal.Text) * 0.14 + 10 < Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) Then
                    strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer"
                    sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                    sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprDeduction"
                    WriteErrorFile(Cnt, strError)
                    Cnt = Cnt + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCDEmployer" And cboEmployerCategory.Text <> "Central Government" Then
                ' For every other employer category, including an empty one, the 10% plus 10 limit
                ' applies.
                If Val(txtSal.Text) * 0.1 + 10 < Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) Then
                    strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others."
                    sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                    sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprDeduction"
                    WriteErrorFile(Cnt, strError)
                    Cnt = Cnt + 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCG" And Val(txtGrossTotalIncome.Text) > 1200000 Then
                strError = "Assessee cannot claim deduction u/s 80CCG, If assessee's Gross total income is more than Rs. 1200000/- "
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprDeduction"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTA" And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0 And dblOStotal = 0 Then
                strError = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources."
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprDeduction"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTB" And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > dblb10 Then
                strError = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources."
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprDeduction"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTA" And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0 Then
                blnCheck = blnCheck + 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTB" And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0 Then
                blnCheck = blnCheck + 1
            End If
            dblCheck = dblCheck + Val(sprDeduction_Sheet1.Cells(intRow, 1).Value)
            dblCheck1 = dblCheck1 + Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
        Next intRow
        ' Two or more counted rows are reported. This covers an 80TTA row together with an 80TTB
        ' row, and also two rows of the same section.
        If blnCheck >= 2 Then
            strError = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Ressident)."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprDeduction"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' In Schedule DI, the column 2 amount may not exceed column 1 in any row. For example,
        ' 60000 against 50000 is reported.
        For intRowNo = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
            If Val(sprSchDI_Sheet1.Cells(intRowNo, 2).Value) > Val(sprSchDI_Sheet1.Cells(intRowNo, 1).Value) Then
                strError = "Schedule DI : Col no. 3 amount should be less than or equal to col no 2 amount."
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprSchDI"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
        Next

        'Verificaion 
        If txtFullName.Text = String.Empty Then
            ' The verification block requires the signer's name, capacity, father's name, place
            ' and PAN. Each is tested only for an exact empty string.
            strError = "Verification  --  Name of Verified Person should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 5
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtFullName"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        If cboCapacity.Text = String.Empty Then
            strError = "Verification  --  Capacity of Authorised Person"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 5
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "cboCapacity"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        If txtFatherName.Text = String.Empty Then
            strError = "Verification  --  Name of Father should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 5
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtFatherName"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        If txtFormPlace.Text = String.Empty Then
            strError = "Verification  --  Place should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 5
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtFormPlace"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If

        If txtVerificationPAN.Text = String.Empty Then
            strError = "Verification  --  PAN should not be Blank"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 5
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtVerificationPAN"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' A nil total income with a positive tax payable on income is reported under group 1.
        If Val(txtTotalIncome.Text) = 0 And Val(txtTaxPayableIncome.Text) > 0 Then
            strError = "Tax computation has been disclosed but Gross Total Income is nil."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 1
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtTotalIncome"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' Any Schedule TDS3 row requires a nonzero gross rent.
        If sprTDS26QC_Sheet1.NonEmptyRowCount > 0 And Val(txtHPRent.Text) = 0 Then
            strError = "Schedule TDS3(26QC) is filled, then please ensure the 'house property' is Let out & 'Gross rent received /receivable /letable value' is greater then zero"
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtHPRent"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' The 234F amount may be at most 10000. The row is tagged txtHPRent, not the 234F box.
        If Val(txtInterest234F.Text) > 10000 Then
            strError = "Tax Computation: Penalty u/s 234F should be less than 10000(Ten Thousand)."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtHPRent"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If
        ' Any tax still payable is recorded as an error under group 3, so such a return fails the
        ' non-empty check below.
        If Val(txtTaxPayable.Text) > 0 Then
            strError = "Tax determined as payable in the return has not been paid."
            sprValidation_Sheet1.Cells(Cnt, 0).Tag = 3
            sprValidation_Sheet1.Cells(Cnt, 1).Tag = "txtTaxPayable"
            WriteErrorFile(Cnt, strError)
            Cnt = Cnt + 1
        End If


        'CheckExempt And Below column
        dblCheck = 0
        ' Exempt income rows need a nature in column 0 and are capped by the amount in column 2.
        ' Natures are matched by the cell Value against exact codes.
        For intRowNo = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
            If sprExemptIncome_Sheet1.Cells(intRowNo, 0).Text = "" Then
                strError = "Exempt Income: Select Nature of Income in Exempt income"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprExemptIncome"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            ' The threshold is written as 5001, so 5001 passes and 5002 is reported, even though
            ' the message says 5000.
            If sprExemptIncome_Sheet1.Cells(intRowNo, 0).Value = "AGRI" And Val(sprExemptIncome_Sheet1.Cells(intRowNo, 2).Value) > 5001 Then
                strError = "Exempt Income: If Agricultural income is more than Rs. 5000/-, use ITR-2"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprExemptIncome"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            ' The dividend row fails above 1000001. Repeated selection of this nature, which the
            ' message mentions, is not counted here.
            If sprExemptIncome_Sheet1.Cells(intRowNo, 0).Value = "10(34)" And Val(sprExemptIncome_Sheet1.Cells(intRowNo, 2).Value) > 1000001 Then
                strError = "Exempt Income: Dividend Income u/s 10(34) shown as exempt cannot be more than Rs.1000000/- and cannot be selected more than one time."
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprExemptIncome"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            ' Each 10(10B) proviso is capped at 500000. The two codes are checked separately, so
            ' each may reach the limit on its own.
            If sprExemptIncome_Sheet1.Cells(intRowNo, 0).Value = "10(10B)(i)" And Val(sprExemptIncome_Sheet1.Cells(intRowNo, 2).Value) > 500000 Then
                strError = "Exempt Income: Claim of Sec 10(10B) First proviso - Compensation limit notified by CG in the Official Gazette cannot exceed Rs. 5 Lakhs."
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprExemptIncome"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
            If sprExemptIncome_Sheet1.Cells(intRowNo, 0).Value = "10(10B)(ii)" And Val(sprExemptIncome_Sheet1.Cells(intRowNo, 2).Value) > 500000 Then
                strError = "Exempt Income: Second proviso - Compensation under scheme approved by the Central Government scheme cannot exceed Rs. 5 lakhs."
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 2
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = "sprExemptIncome"
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
            End If
        Next
        ' Compares salary shown on the form with the salary reported in Schedule TDS1, but only
        ' when that schedule has rows.
        If sprTDS16AB_Sheet1.NonEmptyRowCount > 0 Then
            ' longdbltotal is an Int64. Each addition of a Val result is converted back to a whole
            ' number before it is stored.
            Dim longdbltotal As Int64 = 0
            For intRowNo = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                longdbltotal = longdbltotal + Val(sprTDS16AB_Sheet1.Cells(intRowNo, 2).Value)
            Next
            ' The form salary, which is basic plus perquisites plus profits in lieu, must reach
            ' 90% of the TDS1 salary total. For example, a total of 500000 gives 500000 - 50000 =
            ' 450000, so 449999 is reported. The message shows txtSalIncome plus txtExemptOth, not
            ' the sum actually tested.
            If Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text) < longdbltotal - Round(longdbltotal * 0.1, 0) Then
                strError = "The amount of salary disclosed in Income chargeable under the head ‘Salaries’ and the amount shown in 'Others' under 'Exempt income' is Rs. (" & (Val(txtSalIncome.Text) + Val(txtExemptOth.Text)).ToString & ") less than 90% of Salary reported in Schedule TDS1.Rs. (" & longdbltotal.ToString & ")"
                sprValidation_Sheet1.Cells(Cnt, 0).Tag = 5
                sprValidation_Sheet1.Cells(Cnt, 1).Tag = ""
                WriteErrorFile(Cnt, strError)
                Cnt = Cnt + 1
                ' The correction is offered only when exactly one TDS1 row exists and the
                ' displayed sum is positive. The error row has already been written, so this run
                ' still fails even if the user accepts.
                If Val(txtSalIncome.Text) + Val(txtExemptOth.Text) > 0 And sprTDS16AB_Sheet1.NonEmptyRowCount = 1 Then
                    ' Answering Yes overwrites column 2 of the single TDS1 row with the form
                    ' salary sum, so the next validation run compares equal amounts.
                    If MsgBox(strError & " .Do you want to put Salary Income in Schedule Salary TDS 'Income chargeable under the head Salaries'", vbYesNo) = vbYes Then
                        sprTDS16AB_Sheet1.Cells(0, 2).Value = Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text)
                    End If
                End If
            End If
        End If
        ' Success depends only on whether the validation sheet has any non-empty row after all
        ' checks, which assumes WriteErrorFile has written each message into the row it was given.
        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then
            blnNXMLFile = False
        End If

        ' With intButton 0 and no errors, the computation runs. With intButton 0 and errors,
        ' control drops to the final Else, which only switches tabs.
        If blnNXMLFile And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ComputationDetails()
        ElseIf blnNXMLFile = False And intButton = 1 Then
            MsgBox("XML file Generated in " & filePath & " but Error found During Validation.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
            ITRTab.SelectTab(8)
        ElseIf blnNXMLFile And intButton = 1 Then
            MessageBox.Show("XML file Generated Successfully", "GalreRen IT A.Y. " & txtAY.Text)
            ' ITRSelection receives the form type "1" and the path of the file just generated.
            Dim aa As New XMLValidation
            aa.ITRSelection("1", filePath)
            ComputationDetails()
            ' Uses txtTaxPayable as it stands after ComputationDetails has run, which may have
            ' changed it since the checks above.
            If Val(txtTaxPayable.Text) > 0 Then
                MsgBox("XML File is a valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & vbCrLf & "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
            Else
                MsgBox("XML File Genarated is a Valid XML File." & vbCrLf & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            End If
            ' When blnNonAck is True the acknowledgement steps are skipped. Otherwise the click
            ' handler is called directly with Nothing for both arguments.
            If blnNonAck = True Then
            Else
                PicNonEReturnAckno_Click(Nothing, Nothing)
                ' BackgroundWorker.RunWorkerAsync raises InvalidOperationException if bw is still
                ' busy from an earlier run, so two quick successful generations can fail at this
                ' call.
                bw.RunWorkerAsync()
            End If
        Else
            ' Reached with intButton 0 and errors, and also with any intButton value other than 0
            ' or 1. It switches to the tab at index 8.
            ITRTab.SelectTab(8)
        End If
    End Sub


End Class
