' Checks the entries on this form against field, total and limit rules, writes one row per failed
' rule into the validation sheet, and then either goes on to computation and XML checks or sends
' the user to the error tab. One counter, tmp, is both the next free row of sprValidation_Sheet1
' and the number of failures so far. Each failed rule tags column 0 of that row with a section
' number and column 1 with the name of the control concerned, then passes the row and message to
' WriteErrorFile. Several checks read the same grids more than once (sprOS, sprDeduction,
' sprTDS16AB), so their results depend on the totals the form has already put in its text boxes.
' The outcome is judged only at the end, from whether the validation sheet holds any non-empty
' row, together with the intButton mode chosen by the caller.
Partial Class frmITR1_19
    Inherits Form

    ''' <summary>
    ''' intButton selects the mode. With 0, the method only validates and goes on to
    ''' ComputationDetails if nothing failed. With 1, it runs after the XML file at filePath exists
    ''' and adds the XMLValidation pass and the acknowledgement steps. Any other value, like a
    ''' failed run in mode 0, only switches ITRTab to tab index 8. No check stops early, so one call
    ''' reports every failing rule at once.
    ''' </summary>
    Private Sub CheckXMLFileForValidation(ByVal intButton As Int16)
        Dim strLine As String
        Dim tmp As Int32
        ' Starts True and is set False only at the end, when the validation sheet has a non-empty
        ' row; no individual check changes it.
        Dim ItemDeducted As Boolean = True
        ' Running total of column 2 of sprDeduction; after the deduction loop, txtTotalDeduction
        ' must equal it plus txtTotal80DDeduction.
        Dim dbll As Double
        ' Clears whatever the previous call left in the validation sheet before it is resized, so
        ' rows from an earlier run cannot be counted as new failures by the NonEmptyRowCount test
        ' at the end.
        sprValidation_Sheet1.ClearRange(0, 0, sprValidation_Sheet1.RowCount - 1, sprValidation_Sheet1.ColumnCount, False)
        ' Fifty message rows are made available; each failed rule uses one row, starting at row 0,
        ' in column 0 for the section tag and column 1 for the control name.
        sprValidation_Sheet1.RowCount = 50
        sprValidation_Sheet1.ColumnCount = 2
        ' tmp is the row for the next message and grows by one after every WriteErrorFile call, so
        ' at any point it equals the number of failures written so far.
        tmp = 0
        ' Scratch value reused by each section. It is reset to 0 before a new grid total is built,
        ' and in the bank section it serves as a yes/no flag instead of a sum.
        Dim dblValue As Double = 0

        ' Row counters for the grid loops. A loop over an empty grid runs zero times, because its
        ' upper bound NonEmptyRowCount - 1 becomes -1.
        Dim intCount As Int16
        Dim intRow As Integer

        ' Director status is only announced in a message box. No validation row is written, so
        ' this condition alone does not stop the run from succeeding.
        If dtAssesseeInfo.Rows(0)("AssDirector").ToString <> "No" Then
            MessageBox.Show("'This ITR is not Applicable for an Assessee either Director in a company or has invested in unlisted equity shares.'" & vbCrLf & " For Update, please Go to Assessee Index (Main Screen) and click on 'Update All Assessee' link after that select Yes/No in last column.")
        End If
        'personal Information
        If dtAssesseeInfo.Rows(0)("ResidentialStatus").ToString <> "Resident" Then
            ' Residential status is read from the first row of dtAssesseeInfo rather than from a
            ' form control; any value other than the exact text 'Resident' is reported.
            strLine = "PERSONAL INFORMATION : ITR applicable only for Resident."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtLastName"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' The blank checks compare Text with String.Empty, so a field holding only spaces passes
        ' them. All personal-information and filing-status failures use section tag 0.
        If txtLastName.Text = String.Empty Then
            strLine = "PERSONAL INFORMATION : Last Name or Surname should not be blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtLastName"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' The PAN box is only tested for emptiness here; no length or pattern rule is applied to
        ' it in this method.
        If txtPAN.Text = String.Empty Then
            strLine = "Part A Personal Information  --  PAN should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtPAN"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If txtAddress1.Text = String.Empty Then
            strLine = "Part A Personal Information  --  Flat/Door/Block No. should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtAddress1"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If txtAddress4.Text = String.Empty Then
            strLine = "Part A Personal Information  --  Area or Locality should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtAddress4"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If txtCity.Text = String.Empty Then
            strLine = "Part A Personal Information  --  Town/City/District should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtCity"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        ' The state combo is judged by its displayed Text, so text typed into it counts as filled
        ' even if it is not a list entry.
        If cboState.Text = String.Empty Then
            strLine = "Part A Personal Information  --  State should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "cboState"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If txtPIN.Text = String.Empty Then
            strLine = "Part A Personal Information  --  PIN should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtPIN"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If txtMobileNo1.Text = String.Empty Then
            strLine = "Part A Personal Information  --  Mobile No. should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtMobileNo1"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If txtEmail.Text = String.Empty Then
            strLine = "Part A Personal Information  --  Email-id should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtEmail"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' IsDate is applied to the masked box's text, so an incomplete entry or an impossible
        ' calendar day fails, while any text IsDate accepts passes.
        If Not IsDate(mskDOB.Text) Then
            strLine = "Part A Personal Information  --  Date of Birth should be valid date"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "mskDOB"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If cboEmployerCategory.Text = String.Empty Then
            strLine = "Part A Personal Information  --  Employer Category should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "cboEmployerCategory"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' Val reads digits up to the first character it cannot parse and gives 0 for an empty box.
        ' Here a professional tax claim in txtSal16iiiDed must be 0 when the employer category is
        ' exactly 'NA'.
        If cboEmployerCategory.Text = "NA" And Val(txtSal16iiiDed.Text) > 0 Then
            strLine = "Professional Tax not Applicable for Employer Category 'NA'."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "cboEmployerCategory"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        ' Return section and return type are required separately; the pair is then checked for the
        ' one combination rejected below.
        If cboReturnCode.Text = String.Empty Then
            strLine = "Part A Filling Status  --  Return File Section should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "cboReturnCode"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        If cboReturnType.Text = String.Empty Then
            strLine = "Part A Filling Status  --  Return Type should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "cboReturnType"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' Both combo texts are matched exactly; 'Original' together with the '17-Revised 139(5)'
        ' code is the only pairing rejected here.
        If cboReturnType.Text = "Original" And cboReturnCode.Text = "17-Revised 139(5)" Then
            strLine = "Part A Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 0
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "cboReturnType"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' A rebate claim is tied to the income ceiling. Total income of 360000 with any positive
        ' txt87A fails, while exactly 350000 passes because the test is strictly greater than.
        If Val(txtTotalIncome.Text) > 350000 And Val(txt87A.Text) > 0 Then
            strLine = "Assessee's total income is greater than Rs 350000/-, hence assessee cannot claim Rebate u/s 87A. Please refer section 87A of Income tax act, 1961"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtTotalIncome"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        'Salary
        dblValue = 0
        ' Each non-empty allowance row adds its column 2 amount to dblValue and must name its item
        ' in column 0. Rows of 10000, 5000 and 2500 give 17500, which txtSalAllow must then equal
        ' exactly.
        For intCount = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
            dblValue += Val(sprSalAllowance_Sheet1.Cells(intCount, 2).Value)
            ' A row with an amount but no selected item is still summed before it is reported, so
            ' the total comparison below still includes it.
            If sprSalAllowance_Sheet1.Cells(intCount, 0).Text = "" Then
                strLine = "Salary Detail: Select item from list in salary allowances in row no. " & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 1
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprSalAllowance"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
        Next
        ' Exact equality on Double values: any difference, even a fraction from typed decimals,
        ' produces the message.
        If Val(txtSalAllow.Text) <> dblValue Then
            strLine = "Salary Detail: Salary allowances total Should be same as Total column."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 1
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprSalAllowance"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        ' Only the exact category text 'Government' lifts the 5000 limit on txtSal16iiDed. In any
        ' other category, 5000 is accepted and 5001 is not.
        If Val(txtSal16iiDed.Text) > 5000 And cboEmployerCategory.Text <> "Government" Then
            strLine = "Salary Detail: Deduction claimed under section 16 cannot be more than Rs.5000 in case of assessee is not a government or a PSU employee."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 1
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtSal16iiDed"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' As with the 'NA' rule above, any positive txtSal16iiiDed is rejected, here for the
        ' 'Pensioners' category and under section tag 1.
        If cboEmployerCategory.Text = "Pensioners" And Val(txtSal16iiiDed.Text) > 0 Then
            strLine = "Salary Detail: Professional tax u/s 16(iii) will not be allowed for Pensioners"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 1
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtSalDed"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If



        'House Property

        If Val(txtHPMuncipal.Text) > 0 And Val(txtHPRent.Text) = 0 Then
            ' Municipal tax with no rent is reported; a blank rent box counts as 0 through Val.
            strLine = "House Property: Gross rent received/ receivable/ letable value is zero or null and assessee is claiming municipal tax."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 1
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtHPMuncipal"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If Val(txtHPRent.Text) = 0 And cboHPType.Text = "Let Out" Then
            ' Only the exact text 'Let Out' triggers this check; a let-out property with blank or
            ' zero rent is rejected.
            strLine = "House Property: If house property type let out then annual lettable value should be greater than."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 1
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtHPRent"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If Val(txtHouseIncome.Text) < -200000 And cboHPType.Text <> "Let Out" Then
            ' The loss is entered as a negative number. A value of -250000 on a property not
            ' marked 'Let Out' fails, while -200000 passes because the comparison is strictly less
            ' than.
            strLine = "House Property is Self occupied,loss from HP is more then 2 lakhs."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtHouseIncome"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' SelectedIndex differs from 0 when any entry other than the first is chosen, and also
        ' when nothing is selected (-1). So with no selection and some rent or municipal tax, both
        ' this check and the next one report.
        If cboHPType.SelectedIndex <> 0 And (Val(txtHPRent.Text) <> 0 Or Val(txtHPMuncipal.Text) <> 0) Then
            strLine = "If Rent receive or muncipal tax paid then select House Property is let out. "
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 1
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "cboHPType"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' Rent, annual value or interest with an empty type text asks the user to pick a type;
        ' txtHPAnnu and txtHpInterest are consulted only in this check.
        If cboHPType.Text = "" And (Val(txtHPRent.Text) <> 0 Or Val(txtHPAnnu.Text) <> 0 Or Val(txtHpInterest.Text) <> 0) Then
            strLine = " Please select type of House Property."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 1
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "cboHPType"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        'Other Sources
        dblValue = 0
        ' Other-source rows are summed from column 2, and each must name its nature in column 0.
        ' The same grid is read again later for the interest amounts behind 80TTA and 80TTB.
        For intCount = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            dblValue += Val(sprOS_Sheet1.Cells(intCount, 2).Value)
            If sprOS_Sheet1.Cells(intCount, 0).Text = "" Then
                strLine = "Other Sources : Select Item from list in row no. " & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 1
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprOS"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
        Next
        ' The income box must equal the sheet total less the 57(iia) deduction. Rows summing to
        ' 40000 with 15000 in txtDed57iia require txtOtherIncome to be 25000.
        If Val(txtOtherIncome.Text) <> (dblValue - Val(txtDed57iia.Text)) Then
            strLine = "Other Sources : Total should be same as sheet total."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 1
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprOS"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        'Bank Account
        dblValue = 0
        ' An empty bank grid gives a single tag-3 message. dblValue then stays 0, so the
        ' refund-account message below is raised as well.
        If sprSchBA_Sheet1.NonEmptyRowCount = 0 Then
            strLine = "Please Provide Bank Details."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 3
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprSchBA"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        Else
            ' For each bank row, the IFSC rules form an ElseIf chain, so only the first failure
            ' among blank, wrong length and fifth character is reported for that row. Bank name,
            ' account number and the refund selection are each checked independently.
            For intCount = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1

                If sprSchBA_Sheet1.Cells(intCount, 0).Text = "" Then
                    strLine = "Please Provide IFSC in Bank Detail Row No. " & (intCount + 1).ToString
                    sprValidation_Sheet1.Cells(tmp, 0).Tag = 3
                    sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprSchBA"
                    WriteErrorFile(tmp, strLine)
                    tmp += 1
                ElseIf Len(sprSchBA_Sheet1.Cells(intCount, 0).Text) <> 11 Then
                    strLine = "Please Provide IFSC 11 Character in Bank Detail Row No. " & (intCount + 1).ToString
                    sprValidation_Sheet1.Cells(tmp, 0).Tag = 3
                    sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprSchBA"
                    WriteErrorFile(tmp, strLine)
                    tmp += 1
                ElseIf Mid(sprSchBA_Sheet1.Cells(intCount, 0).Text, 5, 1) <> "0" Then
                    strLine = "Please Provide IFSC Code fifth character should be Zero in Bank Detail Row No " & (intCount + 1).ToString
                    sprValidation_Sheet1.Cells(tmp, 0).Tag = 3
                    sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprSchBA"
                    WriteErrorFile(tmp, strLine)
                    tmp += 1
                End If
                ' Bank name and account number are only tested for emptiness, not for format.
                If sprSchBA_Sheet1.Cells(intCount, 1).Text = "" Then
                    strLine = "Please Provide Bank Name in Bank Detail Row No. " & (intCount + 1).ToString
                    sprValidation_Sheet1.Cells(tmp, 0).Tag = 3
                    sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprSchBA"
                    WriteErrorFile(tmp, strLine)
                    tmp += 1
                End If
                If sprSchBA_Sheet1.Cells(intCount, 2).Text = "" Then
                    strLine = "Please Provide A/c No in Bank Detail Row No. " & (intCount + 1).ToString
                    sprValidation_Sheet1.Cells(tmp, 0).Tag = 3
                    sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprSchBA"
                    WriteErrorFile(tmp, strLine)
                    tmp += 1
                End If
                ' Column 3 must hold a choice on every row; a row marked with anything other than
                ' 'Yes' still counts as filled here.
                If sprSchBA_Sheet1.Cells(intCount, 3).Text = "" Then
                    strLine = "Please Provide Select Account for Refund Credit Bank Detail Row No. " & (intCount + 1).ToString
                    sprValidation_Sheet1.Cells(tmp, 0).Tag = 3
                    sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprSchBA"
                    WriteErrorFile(tmp, strLine)
                    tmp += 1
                End If
                ' dblValue works as a flag here. It becomes 1 once any row has exactly 'Yes' in
                ' column 3 and is not reset inside the loop, so one chosen account is enough.
                If sprSchBA_Sheet1.Cells(intCount, 3).Text = "Yes" Then dblValue = 1
            Next
        End If
        ' No row marked 'Yes' means no refund account was chosen; this fires whether or not the
        ' grid had rows.
        If dblValue = 0 Then
            strLine = "Please Provide Select Account for Refund Credit Bank Detail"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 3
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprSchBA"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        ' Gross total income must equal the three head totals, and house income may be negative:
        ' 500000 + (-50000) + 20000 = 470000.
        If Val(txtGrossTotalIncome.Text) <> Val(txtSalIncome.Text) + Val(txtHouseIncome.Text) + Val(txtOtherIncome.Text) Then
            strLine = "Gross Total Income is not equal to the Total of Incomes from Salary, House Property & Other Sources."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 1
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtGrossTotalIncome"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' Total TDS must equal salary TDS plus non-salary TDS claimed plus 26QC TDS. The same
        ' comparison is made again below with a different message, so a mismatch yields two rows.
        If Val(txtTDSPaid.Text) <> Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text) Then
            strLine = "Total TDS Paid should be equal to Schedule TDS."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtTDSPaid"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' txtTotAdvTxAmt must equal txtAdvTaxPaid plus txtSATaxPaid. The same box is later
        ' compared with the tax-payment grid's sum, so all three figures must agree for both
        ' checks to pass.
        If Val(txtTotAdvTxAmt.Text) <> Val(txtAdvTaxPaid.Text) + Val(txtSATaxPaid.Text) Then
            strLine = "Taxes Paid  --  Total of Adv.Tax and SATax in  should be equal to Total of Amount of Taxpayment"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtTotAdvTxAmt"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If Val(txtTDSPaid.Text) <> Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text) Then
            strLine = "Taxes Paid  --  Total of TDS   should be equal to Total of Amount of TDS16A, TDS16AB and TDS26QC"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtTDSPaid"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        'Schedule TDS1
        dblValue = 0
        ' Each salary TDS row needs a TAN in column 0 and a name in column 1. Column 3 is summed
        ' into dblValue, while column 2 is read later as the salary amount for the 90% comparison.
        For intRow = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
            If sprTDS16AB_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strLine = "TDS-Row(" & (intRow + 1).ToString & ")  --  TAN of Employer should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS16AB"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If sprTDS16AB_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strLine = "TDS-Row(" & (intRow + 1).ToString & ")  --  Name of Employer should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS16AB"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            dblValue += Val(sprTDS16AB_Sheet1.Cells(intRow, 3).Value)

        Next
        ' The column 3 total must equal txtTotTaxDeductedFrmSal exactly. With no rows the total is
        ' 0, so the box must then be 0 or blank.
        If dblValue <> Val(txtTotTaxDeductedFrmSal.Text) Then
            strLine = "Schedule TDS1: Salary TDS should be same as Sheet total."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS16AB"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        'Schedule TDS2
        dblValue = 0
        For intRow = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1

            ' The length test rejects both a blank TAN and any TAN whose length is not 10,
            ' although the message mentions only the blank case.
            If Len(sprTDS16A_Sheet1.Cells(intRow, 0).Text) <> 10 Then

                strLine = "TDS-Row(" & (intRow + 1).ToString & ")  --  TAN of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS16A"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            ' The deductor name is only tested for emptiness; it is not compared with anything
            ' else on the form.
            If sprTDS16A_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strLine = "TDS-Row(" & (intRow + 1).ToString & ")  --  Name of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS16A"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If

            ' Column 2 is the amount subject to deduction. Negative values are reported here, and
            ' the same column must also be at least column 4 in the check below.
            If Val(sprTDS16A_Sheet1.Cells(intRow, 2).Value) < 0 Then
                strLine = "Non-salary TDS-Row(" & (intRow + 1).ToString & ")  --  Negative Amount no allowed"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS16A"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If sprTDS16A_Sheet1.Cells(intRow, 3).Text = "" Then
                ' The suggested default year is one less than the number formed by the first four
                ' characters of strAY. If strAY began with something Val cannot read as a number,
                ' the hint would show -1.
                strLine = "TDS-Row(" & (intRow + 1).ToString & ")  --  " & "Enter Financial Year in which TDS deducted." & "Default is." & (Val(Strings.Left(strAY, 4)) - 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS16A"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            ' Column 2 (amount subject to deduction) must not be below column 4 (tax deducted).
            ' 1000 against 100 passes; 100 against 1000 fails.
            If Val(sprTDS16A_Sheet1.Cells(intRow, 2).Value) < Val(sprTDS16A_Sheet1.Cells(intRow, 4).Value) Then
                strLine = "TDS-Row(" & (intRow + 1).ToString & ")  --  Amount which is subject to tax deduction should not be less than the amount of the deduction"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS16A"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            ' Tax deducted in column 4 must equal the amount claimed this year in column 5. Only
            ' column 5 feeds the total that must match txtTotAmtClaimed.
            If Val(sprTDS16A_Sheet1.Cells(intRow, 4).Value) <> Val(sprTDS16A_Sheet1.Cells(intRow, 5).Value) Then
                strLine = "Schedule TDS2: Total Tax Deducted and Claimed for this year should be same in Row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS16A"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            dblValue += Val(sprTDS16A_Sheet1.Cells(intRow, 5).Value)
        Next
        ' With no non-salary TDS rows the sum is 0, so txtTotAmtClaimed must then be 0 or blank.
        If dblValue <> Val(txtTotAmtClaimed.Text) Then
            strLine = "Schedule TDS2: TDS should be same as Sheet total."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS16A"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        'Schedule TDS3
        dblValue = 0
        For intRow = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1

            ' 26QC rows use the same 10-character length rule for the tenant PAN, so a blank PAN
            ' is reported through this length test.
            If Len(sprTDS26QC_Sheet1.Cells(intRow, 0).Text) <> 10 Then
                strLine = "TDS-Row(" & (intRow + 1).ToString & ")  --  PAN of Tenant should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS26QC"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If sprTDS26QC_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strLine = "TDS-Row(" & (intRow + 1).ToString & ")  --  Name of Tenant should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS26QC"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If

            ' Negative amounts in column 2 are reported per row; unlike the TDS2 grid, there is no
            ' comparison of column 2 with column 4.
            If Val(sprTDS26QC_Sheet1.Cells(intRow, 2).Value) < 0 Then
                strLine = "TDs from 26QC -Row(" & (intRow + 1).ToString & ")  --  Negative Amount no allowed"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS26QC"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If sprTDS26QC_Sheet1.Cells(intRow, 3).Text = "" Then
                strLine = "TDS26QC - Row(" & (intRow + 1).ToString & ")  --  " & "Enter Financial Year in which TDS deducted." & "Default is." & (Val(Strings.Left(strAY, 4)) - 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS26QC"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            ' Deducted (column 4) and claimed (column 5) must match, and column 5 is summed for
            ' the txtTDS26QC comparison below.
            If Val(sprTDS26QC_Sheet1.Cells(intRow, 4).Value) <> Val(sprTDS26QC_Sheet1.Cells(intRow, 5).Value) Then
                strLine = "Schedule TDS3: Total Tax Deducted and Claimed for this year should be same in Row No." & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS16A"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            dblValue += Val(sprTDS26QC_Sheet1.Cells(intRow, 5).Value)
        Next
        ' The 26QC column 5 total must equal txtTDS26QC, which also feeds the total-TDS checks
        ' above.
        If dblValue <> Val(txtTDS26QC.Text) Then
            strLine = "Schedule TDS3: TDS should be same as Sheet total."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTDS16A"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        'Schedule TCS
        For intRow = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1

            ' TCS rows need a 10-character TAN, a name and a year. No column total of this grid is
            ' compared with any form box.
            If Len(sprTCS_Sheet1.Cells(intRow, 0).Text) <> 10 Then
                strLine = "TCS-Row(" & (intRow + 1).ToString & ")  --  TAN of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTCS"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If sprTCS_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strLine = "TCS-Row(" & (intRow + 1).ToString & ")  --  Name of Deductor should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTCS"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If

            If Val(sprTCS_Sheet1.Cells(intRow, 2).Value) < Val(sprTCS_Sheet1.Cells(intRow, 2).Value) Then
                strLine = "TCS-Row(" & (intRow + 1).ToString & ")  --  Amount which is subject to Tax Collection should not be less than the amount of the Tax Collected"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTCS"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            ' The year cell is only tested for emptiness; its four-character format is requested
            ' in the message but not checked.
            If sprTCS_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strLine = "TCS-Row(" & (intRow + 1).ToString & ")  --  " & "Tax Collected Year in YYYY format (4 character og Financial Year)"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTCS"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
        Next

        'Schedule Tax Payment
        dblValue = 0
        ' Column 0 of the tax-payment rows is not examined. BSR code, date and challan number are
        ' checked, and the column 4 amounts are summed.
        For intRow = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1

            ' The BSR code must be exactly 7 characters, so blank codes and codes of the wrong
            ' length share one message.
            If Len(sprTxPayment_Sheet1.Cells(intRow, 1).Text) <> 7 Then
                strLine = "Tax Payments-Row(" & (intRow + 1).ToString & ")  --  BSR Code should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTxPayment"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            ' The date cell is only tested for emptiness; its content is not parsed as a date
            ' here.
            If sprTxPayment_Sheet1.Cells(intRow, 2).Text = "" Then
                strLine = "Tax Payments-Row(" & (intRow + 1).ToString & ")  --  Date of Credit should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTxPayment"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            ' A challan number of 1 to 5 characters passes; a blank one, or one of 6 or more
            ' characters, fails.
            If sprTxPayment_Sheet1.Cells(intRow, 3).Text = "" Or sprTxPayment_Sheet1.Cells(intRow, 3).Text.Length > 5 Then
                strLine = "Tax Payments-Row(" & (intRow + 1).ToString & ")  --  Challan Sr. No. should not be Blank or upto 5 Character only."
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTxPayment"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            dblValue += Val(sprTxPayment_Sheet1.Cells(intRow, 4).Value)
        Next
        ' Grid payments must sum to txtTotAdvTxAmt. Rows of 15000 and 5000 need a box total of
        ' 20000, which the earlier check also requires to equal advance tax plus txtSATaxPaid.
        If Val(txtTotAdvTxAmt.Text) <> dblValue Then
            strLine = "Tax Payments- Sheet total should be same as total."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 4
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprTxPayment"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        'Deduction
        'Deduction 80GGA
        For intCount = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
            ' Every 80GGA row must have all seven columns 0 to 6 filled. Each empty cell produces
            ' its own message under tag 7.
            If spr80GGA_Sheet1.Cells(intCount, 0).Text = "" Then
                strLine = "Schedule 80GGA: Select clause in row no." & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 7
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GGA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GGA_Sheet1.Cells(intCount, 1).Text = "" Then
                strLine = "Schedule 80GGA: enter Donee name in row no." & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 7
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GGA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GGA_Sheet1.Cells(intCount, 2).Text = "" Then
                strLine = "Schedule 80GGA: enter Address in row no." & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 7
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GGA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GGA_Sheet1.Cells(intCount, 3).Text = "" Then
                strLine = "Schedule 80GGA: enter city/Town/District in row no." & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 7
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GGA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GGA_Sheet1.Cells(intCount, 4).Text = "" Then
                strLine = "Schedule 80GGA: select state in row no." & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 7
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GGA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GGA_Sheet1.Cells(intCount, 5).Text = "" Then
                strLine = "Schedule 80GGA: Pin in row no." & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 7
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GGA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GGA_Sheet1.Cells(intCount, 6).Text = "" Then
                strLine = "Schedule 80GGA: enter PAN in row no." & (intCount + 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 7
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GGA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
        Next

        'Deduction 80GA
        For intRow = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1

            ' The four 80G donee grids (spr80GA to spr80GD) share one pattern: six required
            ' columns 0 to 5, plus a check that the donee PAN in column 5 differs from the
            ' verification PAN. All their failures are tagged 6.
            If spr80GA_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strLine = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strLine = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strLine = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strLine = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 4).Text = String.Empty Then
                strLine = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GA_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strLine = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            ' The comparison is plain text equality, so when both the donee PAN and
            ' txtVerificationPAN are blank this fires too, alongside the blank-PAN message.
            If txtVerificationPAN.Text = spr80GA_Sheet1.Cells(intRow, 5).Text Then
                strLine = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Donee PAN should not be same as Assessee PAN"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GA"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
        Next
        'Deduction 80GB
        For intRow = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1

            ' Same six-column and PAN checks as the grid above, applied to the 50% grid without
            ' qualifying limit.
            If spr80GB_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strLine = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GB"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strLine = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GB"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strLine = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GB"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strLine = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GB"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 4).Text = String.Empty Then
                strLine = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GB"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GB_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strLine = "80G-50% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GB"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If txtVerificationPAN.Text = spr80GB_Sheet1.Cells(intRow, 5).Text Then
                strLine = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Donee PAN should not be same as Assessee PAN"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GB"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
        Next
        'Deduction 80GC
        For intRow = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1

            ' Same checks again for the 100% grid subject to the qualifying limit.
            If spr80GC_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strLine = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GC"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strLine = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GC"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strLine = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GC"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strLine = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GC"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 4).Text = String.Empty Then
                strLine = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GC"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GC_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strLine = "80G-100% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GC"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If txtVerificationPAN.Text = spr80GC_Sheet1.Cells(intRow, 5).Text Then
                strLine = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Donee PAN should not be same as Assessee PAN"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GC"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
        Next

        'Deduction 80GD
        For intRow = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1

            ' Same checks for the 50% grid subject to the qualifying limit; that completes the
            ' four 80G grids.
            If spr80GD_Sheet1.Cells(intRow, 0).Text = String.Empty Then
                strLine = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- Name should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GD"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 1).Text = String.Empty Then
                strLine = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- Address should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GD"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 2).Text = String.Empty Then
                strLine = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- City should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GD"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 3).Text = String.Empty Then
                strLine = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- State should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GD"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 4).Text = String.Empty Then
                strLine = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- PIN should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GD"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If spr80GD_Sheet1.Cells(intRow, 5).Text = String.Empty Then
                strLine = "80G-50% deductionsubject to qualifying limit Row(" & (intRow + 1).ToString & ") -- PAN should not be Blank"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GD"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If txtVerificationPAN.Text = spr80GD_Sheet1.Cells(intRow, 5).Text Then
                strLine = "80G-100% deduction without qualifying limit Row(" & (intRow + 1).ToString & ") -- Donee PAN should not be same as Assessee PAN"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GD"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
        Next
        ' Cash donation totals are capped: 2000 passes and 2001 fails. Both cash messages are
        ' attached to the spr80GD control name.
        If Val(txtTotalCashDonat80G.Text) > 2000 Then
            strLine = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GD"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' 80GGA cash is capped separately at 10000, read from txt80GGACash rather than from any
        ' grid.
        If Val(txt80GGACash.Text) > 10000 Then
            strLine = "Deduction u/s 80GGA is not allowed for donation made in cash above Rs. 10,000/-."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "spr80GD"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' Either one from 80TTA and 80TTB
        Dim ii As Int16 = 0
        ' dblValue is reset to collect column 1 of the deduction grid, and ii counts the rows that
        ' validly claim 80TTA or 80TTB.
        dblValue = 0
        ' Local Doubles start at 0 in Visual Basic, so these sums need no explicit reset.
        Dim dblSavingBankInt As Double
        Dim dblAmount As Double
        ' The OS grid is scanned by exact item text. Savings interest goes into both sums and
        ' deposit interest only into dblAmount. With savings of 8000 and deposits of 30000, 80TTA
        ' sees 8000 and 80TTB may claim up to 38000.
        For intCount = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            If sprOS_Sheet1.Cells(intCount, 0).Text = "Interest from Saving Account" Then
                dblSavingBankInt += Val(sprOS_Sheet1.Cells(intCount, 2).Value)
                dblAmount += Val(sprOS_Sheet1.Cells(intCount, 2).Value)
            ElseIf sprOS_Sheet1.Cells(intCount, 0).Text = "Interest from Deposit(Bank/Post Office/Cooperative Society)" Then
                dblAmount += Val(sprOS_Sheet1.Cells(intCount, 2).Value)
            End If
        Next
        ' Deduction rows pass through one ElseIf chain, so each row is matched against at most one
        ' rule. The ii counting branches are reached only when the earlier 80TTA or 80TTB error
        ' branch did not fire for that row.
        For intRow = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intRow, 0).Text = "" Then
                strLine = "Deduction Chapter VIA : Please select section in row no. " & (intRow + 1).ToString
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprDeduction"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            ' An 80G claim may not exceed the eligible donation total from the 80G schedules; a
            ' zero or negative amount is never reported.
            If sprDeduction_Sheet1.Cells(intRow, 0).Text = "80G" Then
                If (Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > Val(txtTotEligibleDonat80G.Text) And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0) Then
                    strLine = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not"
                    sprValidation_Sheet1.Cells(tmp, 0).Tag = 6
                    sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprDeduction"
                    WriteErrorFile(tmp, strLine)
                    tmp += 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80GGA" Then

                ' 80GGA must equal txt80GGAEligibleDon exactly, so claims both larger and smaller
                ' than that figure are reported.
                If Not (Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) = Val(txt80GGAEligibleDon.Text)) Then
                    strLine = "Schedule 80GGA : Deduction 80GGA Amount in Chalp-VIA and Schedule 80GGA is not matching. Please check whether you have given 80GGA Details or not"
                    sprValidation_Sheet1.Cells(tmp, 0).Tag = 7
                    sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprDeduction"
                    WriteErrorFile(tmp, strLine)
                    tmp += 1
                End If
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCDEmployeeOrSE" And Val(txtSal.Text) * 0.1 + 10 < Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) Then
                strLine = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary."
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprDeduction"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCDEmployer" And Val(txtSal.Text) * 0.1 + 10 < Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) Then
                strLine = "Deduction under chapter VI A : section 80CCDEmployer Allow upto 10% of salary."
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprDeduction"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCG" And Val(txtGrossTotalIncome.Text) > 1200000 Then
                strLine = "Assessee cannot claim deduction u/s 80CCG, If assessee's Gross total income is more than Rs. 1200000/- "
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprDeduction"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTA" And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0 And dblSavingBankInt = 0 Then
                strLine = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources."
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprDeduction"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTB" And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > dblAmount Then
                strLine = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources."
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprDeduction"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTA" And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0 Then
                ii = ii + 1
            ElseIf sprDeduction_Sheet1.Cells(intRow, 0).Text = "80TTB" And Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 0 Then
                ii = ii + 1
            End If
            ' Columns 1 and 2 of every row are added regardless of which branch ran, including
            ' rows that produced errors.
            dblValue += Val(sprDeduction_Sheet1.Cells(intRow, 1).Value)
            dbll += Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
        Next
        ' A count of two or more means more than one interest-deduction row was accepted, and that
        ' is reported once.
        If ii >= 2 Then
            strLine = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Ressident)."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprDeduction"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' The column 1 total plus the three 80D components must equal txtDeduction. 50000 in the
        ' grid with 25000, 5000 and 0 for 80D requires 80000.
        dblValue = dblValue + Val(txt80DHealth.Text) + Val(txt80DMedical.Text) + Val(txt80DPreventive.Text)
        If Val(txtDeduction.Text) <> dblValue Then
            strLine = "Chapter VIA : Total Deducton should be same as sheet total."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprDeduction"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' The column 2 total plus txtTotal80DDeduction must equal txtTotalDeduction; this check
        ' and the previous one share the same message text.
        If Val(txtTotalDeduction.Text) <> dbll + Val(txtTotal80DDeduction.Text) Then
            strLine = "Chapter VIA : Total Deducton should be same as sheet total."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprDeduction"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' A positive allowable 80D total is reported when the three 80D components sum to 0.
        If Val(txtTotal80DDeduction.Text) > 0 And (Val(txt80DHealth.Text) + Val(txt80DMedical.Text) + Val(txt80DPreventive.Text) = 0) Then
            strLine = "Chapter VIA 80D: Total 80D Allowable Deducton is greater than zero and Total 80D Deducton is zero."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtTotal80DDeduction"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' Values above 100000 are reported; exactly 100000 passes.
        If Val(txtTotal80DDeduction.Text) > 100000 Then
            strLine = "Chapter VIA : Total 80D Deducton upto Rs. 100000."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtTotal80DDeduction"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        'Verification
        If txtFullName.Text = String.Empty Then
            ' Verification fields are checked for emptiness only and tagged 5. The verification
            ' PAN is also the value that the 80G donee PANs were compared with above.
            strLine = "Verification  --  Name of Verified Person should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 5
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtFullName"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If cboCapacity.Text = String.Empty Then
            strLine = "Verification  --  Capacity of Authorised Person"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 5
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "cboCapacity"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If txtFatherName.Text = String.Empty Then
            strLine = "Verification  --  Name of Father should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 5
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtFatherName"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        If txtFormPlace.Text = String.Empty Then
            strLine = "Verification  --  Place should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 5
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtFormPlace"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' A blank verification PAN also makes every blank donee PAN match it in the 80G checks
        ' above.
        If txtVerificationPAN.Text = String.Empty Then
            strLine = "Verification  --  PAN should not be Blank"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 5
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtVerificationPAN"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        ' Zero total income together with a positive txtTaxPayableIncome is reported under tag 1.
        If Val(txtTotalIncome.Text) = 0 And Val(txtTaxPayableIncome.Text) > 0 Then
            strLine = "Tax computation has been disclosed but Gross Total Income is nil."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 1
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtTotalIncome"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' Any 26QC row requires a positive txtHPRent. The property type itself is not checked
        ' here.
        If sprTDS26QC_Sheet1.NonEmptyRowCount > 0 And Val(txtHPRent.Text) = 0 Then
            strLine = "Schedule TDS3(26QC) is filled, then please ensure the 'house property' is Let out & 'Gross rent received /receivable /letable value' is greater then zero"
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtHPRent"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' Values above 10000 are reported; 10000 itself passes.
        If Val(txtInterest234F.Text) > 10000 Then
            strLine = "Tax Computation: Penalty u/s 234F should be less than 10000(Ten Thousand)."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtHPRent"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If
        ' A positive txtTaxPayable adds a tag-3 row like any other failed rule.
        If Val(txtTaxPayable.Text) > 0 Then
            strLine = "Tax determined as payable in the return has not been paid."
            sprValidation_Sheet1.Cells(tmp, 0).Tag = 3
            sprValidation_Sheet1.Cells(tmp, 1).Tag = "txtTaxPayable"
            WriteErrorFile(tmp, strLine)
            tmp += 1
        End If

        dblValue = 0
        ' Exempt-income rows need a nature in column 0, and column 2 amounts are checked against
        ' limits for each nature. dblValue is reset here but not summed in this loop.
        For intCount = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
            If sprExemptIncome_Sheet1.Cells(intCount, 0).Text = "" Then
                strLine = "Exempt Income: Select Nature of Income in Exempt income"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprExemptIncome"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            ' Agricultural income above 5001 is reported, so 5001 passes and 5001.5 fails. The
            ' cell's Value is compared with the exact code text.
            If sprExemptIncome_Sheet1.Cells(intCount, 0).Value = "AGRI" And Val(sprExemptIncome_Sheet1.Cells(intCount, 2).Value) > 5001 Then
                strLine = "Exempt Income: If Agricultural income is more than Rs. 5000/-, use ITR-2"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprExemptIncome"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            ' Each 10(10B) proviso has its own 500000 cap, checked row by row, so two rows of
            ' 300000 under the same code both pass.
            If sprExemptIncome_Sheet1.Cells(intCount, 0).Value = "10(10B)(i)" And Val(sprExemptIncome_Sheet1.Cells(intCount, 2).Value) > 500000 Then
                strLine = "Exempt Income: Claim of Sec 10(10B) First proviso - Compensation limit notified by CG in the Official Gazette cannot exceed Rs. 5 Lakhs."
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprExemptIncome"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
            If sprExemptIncome_Sheet1.Cells(intCount, 0).Value = "10(10B)(ii)" And Val(sprExemptIncome_Sheet1.Cells(intCount, 2).Value) > 500000 Then
                strLine = "Exempt Income: Second proviso - Compensation under scheme approved by the Central Government scheme cannot exceed Rs. 5 lakhs."
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 2
                sprValidation_Sheet1.Cells(tmp, 1).Tag = "sprExemptIncome"
                WriteErrorFile(tmp, strLine)
                tmp += 1
            End If
        Next
        ' The salary cross-check runs only when salary TDS rows exist. The salary heads on the
        ' form must reach at least 90% of the salary amounts in column 2 of the TDS grid.
        If sprTDS16AB_Sheet1.NonEmptyRowCount > 0 Then
            ' Int64 accumulator. Each Val result is added as a Double and stored back into the
            ' integer, so fractional amounts are rounded.
            Dim lngTotalSalTDS As Int64 = 0
            For intCount = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                lngTotalSalTDS += Val(sprTDS16AB_Sheet1.Cells(intCount, 2).Value)
            Next

            ' The threshold is the TDS salary total less 10%, rounded. A total of 1000000 gives
            ' 1000000 - 100000 = 900000, so salary, perquisites and profits in lieu totalling
            ' 850000 fail, while 900000 passes.
            If Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text) < lngTotalSalTDS - Math.Round(lngTotalSalTDS * 0.1, 0) Then
                strLine = "The amount of salary disclosed in Income chargeable under the head ‘Salaries’ and the amount shown in 'Others' under 'Exempt income' is Rs. (" & (Val(txtSalIncome.Text) + Val(txtExemptOth.Text)).ToString & ") less than 90% of Salary reported in Schedule TDS1.Rs. (" & lngTotalSalTDS.ToString & ")"
                sprValidation_Sheet1.Cells(tmp, 0).Tag = 5
                ' No control name is recorded for this row.
                sprValidation_Sheet1.Cells(tmp, 1).Tag = ""
                WriteErrorFile(tmp, strLine)
                tmp += 1
                ' An automatic correction is offered only for a single employer row with positive
                ' disclosed salary. Answering Yes overwrites cell (0,2) with the form's salary
                ' sum, but the error row for this run has already been written.
                If Val(txtSalIncome.Text) + Val(txtExemptOth.Text) > 0 And sprTDS16AB_Sheet1.NonEmptyRowCount = 1 Then
                    If MsgBox(strLine & " .Do you want to put Salary Income in Schedule Salary TDS 'Income chargeable under the head Salaries'", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        sprTDS16AB_Sheet1.Cells(0, 2).Value = Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text)
                    End If
                End If
            End If
        End If
        ' The decision rests on the sheet's non-empty rows rather than on tmp, so it reflects what
        ' WriteErrorFile actually placed in sprValidation_Sheet1.
        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then ItemDeducted = False
        If ItemDeducted And intButton = 0 Then
            MsgBox("Data Validation Successfully.")
            ' In mode 0, a run with no rows goes straight to ComputationDetails.
            ComputationDetails()

        ElseIf ItemDeducted = False And intButton = 1 Then
            ' In mode 1 the XML file already exists at filePath even when errors were found; the
            ' user is told so and sent to tab index 8.
            MsgBox("XML file Generated in " & filePath & " but Error found During Validation.", MsgBoxStyle.Critical)
            ITRTab.SelectTab(8)
        ElseIf ItemDeducted And intButton = 1 Then
            MessageBox.Show("XML file Generated Successfully", "GalreRen IT A.Y. " & txtAY.Text)
            ' A clean mode-1 run passes form number '1' and the generated file path to
            ' XMLValidation.ITRSelection before recomputing.
            Dim x As New XMLValidation
            x.ITRSelection("1", filePath)
            ComputationDetails()
            ' The closing message depends on txtTaxPayable as read after ComputationDetails has
            ' run.
            If Val(txtTaxPayable.Text) > 0 Then
                MsgBox("XML File is a valid XML File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." & vbCrLf & "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical)
            Else
                MsgBox("XML File Genarated is a Valid XML File." & vbCrLf & " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information)
            End If
            ' Unless blnNonAck is set, the acknowledgement handler is called directly with no
            ' sender or event arguments, and then the background worker bw is started.
            ' RunWorkerAsync throws if bw is still busy from an earlier run.
            If blnNonAck = False Then
                PicNonEReturnAckno_Click(Nothing, Nothing)
                bw.RunWorkerAsync()
            End If
        Else
            ' All remaining cases end on tab index 8: errors in mode 0, or any intButton other
            ' than 0 or 1.
            ITRTab.SelectTab(8)
        End If

    End Sub

End Class
