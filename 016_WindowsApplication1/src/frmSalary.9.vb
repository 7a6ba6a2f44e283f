' Computes the taxable value of an employee's perquisites and several retirement exemptions from
' the salary form's check boxes, option buttons, text boxes and grid sheets, then rebuilds the
' worksheet rows that explain those figures. A single method does both jobs in a fixed order. The
' calculation block fills locals and some class-level exemption fields, and writes the perquisite
' total into the salary details grid. The report block then clears and reloads the stored section
' 101 rows, appends one described section per non-zero perquisite through clsSTIncome.AddRow, and
' saves the table back with the same query. The report reads the locals set during the
' calculation, so the two halves cannot be split or reordered without carrying those values
' across.
Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form
    Private Sub ComputePerquisite()
        ' Any runtime error in either half jumps to ErrPart, which logs and reports it and then
        ' leaves through ExitPart; rows added to dtReport before the error are not saved.
        On Error GoTo ErrPart

        ' These are class-level fields that other code reads. They are reset on every run so a
        ' figure from an earlier run or another option cannot carry over when its check box is now
        ' cleared.
        dblLeaveSalExempt = 0
        dblGratuityExempt = 0
        dblVRSAmtExempt = 0
        dblProfitInLieuOfSalary = 0
        dblSuperAnnuExempt = 0
        dblPensionExempt = 0


        Dim count As Integer
        Dim intYearCounted As Integer
        Dim intMedicalFacilities As Integer
        Dim intEduFacilities As Integer
        ' Several of these locals are declared Integer despite their prefixes, so every Double
        ' assigned to them is rounded to a whole number.
        Dim dblPerkValueForServants As Integer
        Dim dblPerkValuEnterDiscGoodsServ As Integer
        Dim intHRA As Integer
        Dim dblPerkValueTill10 As Double

        Dim strAllowName As String
        Dim dbAmtGiven As Double
        Dim dblAggregatePaymentAmt As Double
        Dim dblOtherPerkValue As Double
        Dim dblMotorCarExp As Integer
        Dim dblChauffeurExp As Integer
        Dim intGasElecWaterValue As Integer

        Dim blnValue, blnValue1, blnValue2, blnValue3, blnValue4 As Boolean
        Dim dblValueOfFurnitureByEmp, dblValueOfFurnitureHired As Double

        Dim dblSalary4Perk As Double
        Dim dblValuePerkAcco3 As Double
        Dim dblValuePerkAcco4 As Integer
        Dim dblTotalValuePerkAcco43 As Integer
        Dim dblValuePerkTill16 As Integer
        Dim dblPerkValueAsPerRule11, dblPerkValueAsPerRule12, dblPerkValueAsPerRule13 As Double
        Dim dblNewTotalValue As Double

        ' The whole valuation runs only when the salary is not taken from Form 16. When it is
        ' skipped, every local below stays zero, so the report half shows only sections gated by a
        ' check box rather than by a computed value.
        If chkSalFromForm16.Checked = False Then

            'checking whether accomodation is provided or not
            For count = 0 To sprHRA_Sheet1.NonEmptyRowCount - 1
                intHRA = intHRA + Val(sprHRA_Sheet1.Cells(count, 1).Value)
            Next

            If chkLeaveSalEncash.Checked Then
                If rdoLeaveSalNonGovt.Checked = True Then
                    ' Average monthly salary from the 10-month salary figure: 500,000 gives
                    ' 50,000.
                    Dim dblAvgSalFor10M As Double = Val(txtSalFor10MBefRet1.Text) / 10
                    ' Cash value of the unused leave, counted in 30-day months. With 20 years of
                    ' service, 30 days a year and 300 days availed, 300 days remain, so 50,000 ×
                    ' 300 / 30 = 500,000.
                    Dim dblTemp10Mavg As Double = dblAvgSalFor10M * (Val(txtServiceRend.Text) * Val(txtLeaveDaysPerYear.Text) - Val(txtLeaveAvailed.Text)) / 30
                    ' The exemption is the smallest of the 300,000 ceiling, the encashment
                    ' received and the lesser of the 10-month salary and the leave value. With
                    ' 400,000 received, the result is 300,000.
                    dblLeaveSalExempt = MinOf3(300000, Val(txtRetireLeaveSal.Text), MinOf2(Val(txtSalFor10MBefRet1.Text), dblTemp10Mavg))
                Else
                    'Leave salary encashed in perod of service is fully taxable prev years
                    dblLeaveSalExempt = Val(txtRetireLeaveSal.Text)
                End If
            End If

            If chkGratuity.Checked Then
                If rdoGratuityGA1972.Checked Then
                    ' A part year of more than six months counts as a full year, so 10 years 7
                    ' months gives 11, while 10 years 6 months gives 10.
                    If Val(txtPeriodServiceM.Text) <= 6 Then
                        intYearCounted = Val(txtPeriodServiceY.Text)
                    Else
                        intYearCounted = Val(txtPeriodServiceY.Text) + 1
                    End If
                    ' Assessment years are compared as text. This orders correctly only while
                    ' every value keeps the same "YYYY-YY" form.
                    If strAY < "2019-20" Then
                        ' The formula is 15 days' pay on a 26-day month for each counted year. For
                        ' example, 30,000 × 15 / 26 × 11 ≈ 190,385, and the exemption is the least
                        ' of that, the gratuity received and the ceiling.
                        dblGratuityExempt = MinOf3(Val(txtGratuityRec.Text), 1000000, (Val(txtSalDrawnBefore.Text) * 15 / 26 * intYearCounted))
                    Else
                        dblGratuityExempt = MinOf3(Val(txtGratuityRec.Text), 2000000, (Val(txtSalDrawnBefore.Text) * 15 / 26 * intYearCounted))
                    End If
                End If

                ' The option buttons are tested one after another rather than with ElseIf, so the
                ' last checked option decides the value.
                If rdoGratuityGovt.Checked Then
                    dblGratuityExempt = Val(txtGratuityRec.Text)
                End If

                If rdoGratuityOtherEmp.Checked Then
                    If strAY < "2019-20" Then
                        ' This option uses half a month's salary per completed year only; the
                        ' month field is ignored here.
                        dblGratuityExempt = MinOf3(Val(txtGratuityRec.Text), 1000000, Val(txtSalDrawnBefore.Text) * 0.5 * Val(txtPeriodServiceY.Text))
                    Else
                        dblGratuityExempt = MinOf3(Val(txtGratuityRec.Text), 2000000, Val(txtSalDrawnBefore.Text) * 0.5 * Val(txtPeriodServiceY.Text))
                    End If

                End If
            End If

            If chkVRS.Checked Then
                ' When all four detail fields are blank, the amount received is exempt up to
                ' 500,000.
                If txtVRSCompletedYrsOfSrv.Text = "" And txtVRSAge.Text = "" And txtVRSBalMonOfSrv.Text = "" And txtVRSLastSalary.Text = "" Then
                    dblVRSAmtExempt = IIf(Val(txtVRSAmt.Text) > 500000, 500000, Val(txtVRSAmt.Text))
                End If
                ' Blank fields read as zero through Val, so this test fails in the case above and
                ' does not overwrite its result. When neither test passes, the exemption stays at
                ' the zero set at the top.
                If Val(txtVRSCompletedYrsOfSrv.Text) >= 10 Or Val(txtVRSAge.Text) >= 40 Then
                    ' Three months' salary per completed year is compared with salary for the
                    ' remaining months, and the larger is capped by the amount and 500,000. For
                    ' example, with 40,000 × 3 × 12 = 1,440,000 against 40,000 × 60 = 2,400,000,
                    ' the larger is 2,400,000, which the cap reduces to 500,000.
                    dblVRSAmtExempt = MinOf3(500000, Val(txtVRSAmt.Text), MaxOf2(Val(txtVRSLastSalary.Text) * 3 * Val(txtVRSCompletedYrsOfSrv.Text), Val(txtVRSLastSalary.Text) * Val(txtVRSBalMonOfSrv.Text)))
                End If
            End If

            If strAY >= "2017-18" Then
                ' Employer contributions above 150,001 are replaced by 150,000, and smaller ones
                ' pass through unchanged. The line below applies 100,000 to earlier years in the
                ' same way.
                dblSuperAnnuExempt = If(Val(txtSuperEmployerContribution.Text) > 150001, 150000, Val(txtSuperEmployerContribution.Text))
            Else
                dblSuperAnnuExempt = If(Val(txtSuperEmployerContribution.Text) > 100001, 100000, Val(txtSuperEmployerContribution.Text))
            End If


            ' The pension exemption is the plain sum of four entered amounts. No ceiling is
            ' applied here.
            dblPensionExempt = Val(txtPenExempt.Text) + Val(txtPenCommutedGovt.Text) + Val(txtPenCommutedNGovtExempt.Text) + Val(txtPenGratuityExempt.Text)

            ' Only the listed allowance names count. For each, column 3 and column 4 are totalled
            ' separately.
            For count = 0 To sprAllowance_Sheet1.NonEmptyRowCount - 1
                strAllowName = sprAllowance_Sheet1.Cells(count, 0).Text

                Select Case strAllowName

                    Case "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Pension Scheme", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Allowance to Chairmain or members of UPSC"
                        dblAggregatePaymentAmt = dblAggregatePaymentAmt + Val(sprAllowance_Sheet1.Cells(count, 3).Text)
                        dblPerkValueTill10 = dblPerkValueTill10 + Val(sprAllowance_Sheet1.Cells(count, 4).Text)
                End Select
            Next

            ' This is the column 3 total minus the column 4 total of the listed allowances. For
            ' example, 20,000 and 12,000 leave 8,000, which is later added to the accommodation
            ' salary base.
            dblOtherPerkValue = dblAggregatePaymentAmt - dblPerkValueTill10


            If chkAccomodation.Checked Then
                ' For the government option the entered rent is taken as a monthly figure; it is
                ' multiplied by the months below.
                If rdoAccoGovtEmp.Checked = True Then
                    dblValuePerkAcco3 = Val(txtRentGovt.Text)
                End If

                If rdoAccoOther.Checked = True Then
                    For count = 0 To sprAllowance_Sheet1.NonEmptyRowCount - 1
                        strAllowName = sprAllowance_Sheet1.Cells(count, 0).Text

                        Select Case strAllowName
                            ' These names form the salary base for valuing accommodation. "DA
                            ' Arrears" appears in both lists, so it adds to this base through
                            ' column 3 and also through the difference added on the next step.
                            Case "Basic*", "Bonus", "Commission", "Arrears", "DA Arrears", "Dearness Allowance", "Dearness Pay", "House Rent Allowance"
                                dblSalary4Perk = dblSalary4Perk + Val(sprAllowance_Sheet1.Cells(count, 3).Value)
                        End Select
                    Next

                    ' The salary base must be divided by a non-zero month count in
                    ' txtRentFreeAccoM to give a monthly figure.
                    dblSalary4Perk = dblSalary4Perk + dblOtherPerkValue

                    'monthly salary for valuation of Accomodation Perk
                    dblSalary4Perk = dblSalary4Perk / Val(txtRentFreeAccoM.Text)
                    ' Comparing True with each Checked property simply tests which option is
                    ' selected. The ElseIf chain stops at the first match.
                    blnValue3 = True
                    If blnValue3 = rdoAccoOwned.Checked Then
                        ' The population band chooses the rate. For example, a monthly base of
                        ' 100,000 in band 2 gives 15,000.
                        Select Case cboPopulation.SelectedIndex

                            Case 0 'less than 10 lacs
                                dblValuePerkAcco3 = dblSalary4Perk * 0.075
                            Case 1 '>10 lacs< 25 lacs
                                dblValuePerkAcco3 = dblSalary4Perk * 0.1
                            Case 2 'more than 25 lacs
                                dblValuePerkAcco3 = dblSalary4Perk * 0.15
                        End Select
                    ElseIf blnValue3 = rdoAccoHired.Checked Then
                        dblValuePerkAcco3 = MinOf2(Val(txtRentGovt.Text), dblSalary4Perk * 0.15)
                    Else

                        If blnValue3 = rdoAccoInHotel.Checked Then
                            dblValuePerkAcco3 = MinOf2(Val(txtRentGovt.Text), dblSalary4Perk * 0.24)
                        End If
                    End If

                End If

                ' Monthly value × months gives the value for the year. For example, 15,000 × 12 =
                ' 180,000, rounded to whole rupees on the next line.
                dblValuePerkAcco3 = dblValuePerkAcco3 * Val(txtRentFreeAccoM.Text)

                dblValuePerkAcco3 = Math.Round(dblValuePerkAcco3)
                ' Owned furniture counts at 10% a year of its cost, pro rata for the months, and
                ' hired furniture at its monthly hire. For example, 60,000 / 12 × 12 × 0.1 = 6,000
                ' plus 500 × 12 = 6,000 gives 12,000.
                If rdoFurnished.Checked Then
                    dblValueOfFurnitureByEmp = Val(txtFurnitureCost.Text) / 12 * Val(txtRentFreeAccoM.Text) * 0.1
                    dblValueOfFurnitureHired = Val(txtFurnitureHire.Text) * Val(txtRentFreeAccoM.Text)
                    dblValuePerkAcco4 = dblValueOfFurnitureByEmp + dblValueOfFurnitureHired
                End If

                dblTotalValuePerkAcco43 = dblValuePerkAcco3 + dblValuePerkAcco4
                ' Rent recovered from the employee is deducted, and a negative result is floored
                ' at zero on the next line.
                dblTotalValuePerkAcco43 = dblTotalValuePerkAcco43 - Val(txtRentChargedbyEyer.Text)
                dblTotalValuePerkAcco43 = IIf(dblTotalValuePerkAcco43 > 0, dblTotalValuePerkAcco43, 0)
            End If

            ' This chain also runs when the motor car box is cleared: the outer Else below still
            ' takes the actual expense.
            If chkMotorCar.Checked Then

                If rdoMotorCar.Checked = True Then
                    If rdoBothPourpose.Checked Then
                        If rdoMaintEmployer.Checked Then
                            ' For an employee-owned car maintained by the employer, the per-month
                            ' allowance (2,400 or 1,800, plus 900 with a driver) is deducted from
                            ' actual expense.
                            If rdoOwnEmployee.Checked = True Then
                                dblMotorCarExp = Val(txtActualMotorExp.Text)
                                If rdoAbove16Lit.Checked Then
                                    dblMotorCarExp = dblMotorCarExp - (2400 * Val(txtCarForMonths.Text))
                                Else
                                    dblMotorCarExp = dblMotorCarExp - (1800 * Val(txtCarForMonths.Text))
                                End If

                                If chkDriverProvided.Checked Then
                                    dblMotorCarExp = dblMotorCarExp - (900 * Val(txtCarForMonths.Text))
                                End If
                            Else
                                ' For an employer-owned car used for both purposes, fixed monthly
                                ' amounts are used. For example, 2,400 × 12 = 28,800, plus 900 ×
                                ' 12 = 10,800 for a chauffeur kept separately. With employee
                                ' maintenance, nothing is set in this branch.
                                If rdoAbove16Lit.Checked Then
                                    dblMotorCarExp = 2400 * Val(txtCarForMonths.Text)
                                Else
                                    dblMotorCarExp = 1800 * Val(txtCarForMonths.Text)
                                End If
                                If chkDriverProvided.Checked Then
                                    dblChauffeurExp = 900 * Val(txtCarForMonths.Text)
                                End If
                            End If
                        End If
                    Else
                        ' This branch is reached when the both-purposes option is not selected,
                        ' and charges 600 or 400 a month, with a chauffeur at 600.
                        If rdoAbove16Lit.Checked Then
                            dblMotorCarExp = 600 * Val(txtCarForMonths.Text)
                        Else
                            dblMotorCarExp = 400 * Val(txtCarForMonths.Text)
                        End If

                        If chkDriverProvided.Checked Then
                            dblChauffeurExp = 600 * Val(txtCarForMonths.Text)
                        End If
                    End If
                Else
                    ' For other automotive, actual expense is used, plus the entered depreciation
                    ' when the employer owns it.
                    dblMotorCarExp = Val(txtActualMotorExp.Text)
                    If rdoOwnEmployer.Checked Then
                        dblMotorCarExp = dblMotorCarExp + Val(txtDepreciationOnCar.Text)
                    End If

                End If
            Else
                dblMotorCarExp = Val(txtActualMotorExp.Text)
                If rdoBothPourpose.Checked Then
                    dblMotorCarExp = dblMotorCarExp - (600 * Val(txtCarForMonths.Text))
                End If

            End If

            ' Any of the deductions above can drive the figure negative; it is floored at zero,
            ' and the chauffeur value is not floored.
            dblMotorCarExp = IIf(dblMotorCarExp > 0, dblMotorCarExp, 0)

            If chkServants.Checked Then
                ' Each facility below is its cost to the employer minus the employee's payment,
                ' floored at zero.
                dblPerkValueForServants = Val(txtServantSalEmployer.Text) - Val(txtServantSalEmployee.Text)
                dblPerkValueForServants = IIf(dblPerkValueForServants > 0, dblPerkValueForServants, 0)
            End If

            If chkGas.Checked Then
                intGasElecWaterValue = Val(txtGasAmountPaid.Text) + Val(txtGasMfgCost.Text) - Val(txtGasAmtByEmployee.Text)
                intGasElecWaterValue = IIf(intGasElecWaterValue > 0, intGasElecWaterValue, 0)
            End If

            If chkFreeEdu.Checked Then
                intEduFacilities = Val(txtEduCost1.Text) + Val(txtEduCost2.Text) - Val(txtEduCostByEmployee.Text)
                intEduFacilities = IIf(intEduFacilities > 0, intEduFacilities, 0)
            End If


            If chkAssetUsePerk.Checked Then
                ' Only the first grid row is used: column 1 × 10% × column 2 / 12, plus column 3,
                ' minus column 4. For example, 100,000 × 0.1 × 6 / 12 = 5,000, plus 0 minus 1,000,
                ' gives 4,000.
                dblPerkValuEnterDiscGoodsServ = Val(sprAssetUsePerk_Sheet1.Cells(0, 1).Value) * 0.1 * Val(sprAssetUsePerk_Sheet1.Cells(0, 2).Value) / 12 + Val(sprAssetUsePerk_Sheet1.Cells(0, 3).Value) - Val(sprAssetUsePerk_Sheet1.Cells(0, 4).Value)
                dblPerkValuEnterDiscGoodsServ = IIf(dblPerkValuEnterDiscGoodsServ > 0, dblPerkValuEnterDiscGoodsServ, 0)
            End If

            dblValuePerkTill16 = 0
            ' The taxable value of each transferred asset is read ready-made from column 6 and
            ' summed.
            For count = 0 To sprAssetPerk_Sheet1.NonEmptyRowCount - 1
                dblValuePerkTill16 = dblValuePerkTill16 + Val(sprAssetPerk_Sheet1.Cells(count, 6).Value)
            Next

            If chkGiftPerk.Checked Then
                ' Gifts below 5,000 count as nil, and 5,000 or more counts in full.
                dblPerkValueAsPerRule11 = IIf(Val(txtGiftPerkAmt.Text) >= 5000, Val(txtGiftPerkAmt.Text), 0)
            End If

            ' This amount is taken whether or not any check box is set.
            dblPerkValueAsPerRule12 = Val(txtOtherPerkAmt.Text)

            If chkOtherPerk2.Checked Then
                dblPerkValueAsPerRule13 = Val(txtTotalPerk.Text)
            End If

            ' Up to 2018-19 the first 15,000 of other medical reimbursement is deducted when the
            ' box is checked. In every other case, including a cleared box, the full amount
            ' counts.
            If chkMedicalFacilities.Checked = True And strAY <= "2018-19" Then
                intMedicalFacilities = Val(txtOtherHospital.Text) - 15000
                intMedicalFacilities = IIf(intMedicalFacilities > 0, intMedicalFacilities, 0)
            Else
                intMedicalFacilities = Val(txtOtherHospital.Text)
            End If

            ' This is stored in a class-level field for other code and is not part of the
            ' perquisite total below.
            If chkProfitInLieuOfSalary.Checked Then
                dblProfitInLieuOfSalary = Val(txtProfitInLieuOfSalaryAmt.Text)
            End If

            ' The total covers the accommodation, car, chauffeur, utilities, servants, education,
            ' gift, medical, asset transfer, asset use, other and rule 13 values. The section
            ' headings in the report follow the same figures.
            dblNewTotalValue = dblTotalValuePerkAcco43 + dblMotorCarExp + dblChauffeurExp + intGasElecWaterValue + dblPerkValueForServants + intEduFacilities + dblPerkValueAsPerRule11 + intMedicalFacilities + dblValuePerkTill16 + dblPerkValuEnterDiscGoodsServ + dblPerkValueAsPerRule12 + dblPerkValueAsPerRule13

            ' The total goes into row 2 of the salary details sheet, in the column for the current
            ' employer.
            sprSalaryDetails_Sheet1.Cells(2, intEmployerId).Text = dblNewTotalValue

        End If



        Dim intSrl As Short
        Dim strPerkDesc, strSQL1, strName As String

        intSrl = 0
        ' The section number is set before both queries and AddRow calls, so all rows belong to
        ' section 101.
        clsSTIncome.Sec = 101

        ' Single quotes in the year are doubled so the value stays inside its SQL literal. The
        ' DELETE must run before the SELECT so the reloaded table holds no old rows for this
        ' assessee, year and section.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = " & clsSTIncome.Sec.ToString & " AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "';"
        RunSql(StrSql)


        strSQL1 = "SELECT * FROM " & strReportTable & " WHERE Sec = " & clsSTIncome.Sec.ToString & " AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "';"

        clsSTIncome.dtReport.Clear()
        ' The SELECT string is kept in strSQL1 because UpdateDataSet needs the same query at the
        ' end to save the rows.
        clsSTIncome.dtReport = GetTable(strSQL1)



        ' Each section is added only when its value is positive or non-zero, and it increments
        ' intSrl. This count decides whether a grand total row is printed.
        If dblTotalValuePerkAcco43 > 0 Then
            intSrl = intSrl + 1
            strPerkDesc = "• Rent Free Accomodation For " & txtRentFreeAccoM.Text & " Months "
            blnValue = True
            If blnValue = rdoAccoGovtEmp.Checked Then
                strPerkDesc = strPerkDesc & "  (" & rdoAccoGovtEmp.Text & ")"
            Else
                If blnValue = rdoAccoOther.Checked Then
                    strPerkDesc = strPerkDesc & "  (" & rdoAccoOther.Text & ")"
                Else
                    If blnValue = rdooptAccoEmpRemoteArea.Checked Then
                        strPerkDesc = strPerkDesc & "  (" & rdooptAccoEmpRemoteArea.Text & ")"
                    End If
                End If
            End If
            clsSTIncome.AddRow(strPerkDesc)
            ' For the government option the single row shows rent × months. The other options
            ' print their own working and then the unfurnished value.
            If rdoAccoGovtEmp.Checked Then
                clsSTIncome.AddRow("  Rent in Accordance with rules framed by Govt. (Rs. " & txtRentGovt.Text & " x " & txtRentFreeAccoM.Text & "months)", , ,
                                           dblValuePerkAcco3)
            Else
                If rdoAccoOwned.Checked = True Then
                    strPerkDesc = "  Accomodation owned by the employer "
                    Select Case cboPopulation.SelectedIndex

                        Case 0 'less than 10 lacs
                            strPerkDesc = strPerkDesc + "in city having population upto 10 lacks (7.5% of Salary**)"
                        Case 1 '>10 lacs< 25 lacs
                            strPerkDesc = strPerkDesc + "in city having population >10 lacks & <25 lacks(10% of Sal**)"
                        Case 2 'more than 25 lacs
                            strPerkDesc = strPerkDesc + "in city having population above 25 lacks (15% of Salary**)"
                    End Select
                    clsSTIncome.AddRow(strPerkDesc, , dblValuePerkAcco3)
                End If
                If rdoAccoHired.Checked = True Then
                    clsSTIncome.AddRow("  Accomodation hired by the employer ")
                    clsSTIncome.AddRow("  Least of the Following Two:")
                    clsSTIncome.AddRow("  a. Rent in Accordance with rules framed by Govt.", , Val(txtRentGovt.Text) * Val(txtRentFreeAccoM.Text))
                    ' The 15% and 24% rows rebuild the annual figure from the monthly salary base.
                    ' For example, 100,000 × 12 × 0.15 = 180,000.
                    clsSTIncome.AddRow("  b. 15% of Salary**", , dblSalary4Perk * Val(txtRentFreeAccoM.Text) * 0.15, , , clsSTIncome.Line)
                End If
                If rdoAccoInHotel.Checked Then
                    clsSTIncome.AddRow("  Accomodation provided in a Hotel ")
                    clsSTIncome.AddRow("  Least of the Following Two:")
                    clsSTIncome.AddRow("  a. Rent in Accordance with rules framed by Govt.", , Val(txtRentGovt.Text) * Val(txtRentFreeAccoM.Text))
                    clsSTIncome.AddRow("  b. 24% of Salary**", , dblSalary4Perk * Val(txtRentFreeAccoM.Text) * 0.24, , , clsSTIncome.Line)
                End If

                clsSTIncome.AddRow("  Value of Unfurnished Accomodation", , , dblValuePerkAcco3)
            End If
            ' The furniture working is printed only for the furnished option, and not for the
            ' remote-area or hotel options.
            If rdoFurnished.Checked And rdooptAccoEmpRemoteArea.Checked = False And rdoAccoInHotel.Checked = False Then
                If dblValueOfFurnitureByEmp > 0 Or dblValueOfFurnitureHired > 0 Then
                    clsSTIncome.AddRow("  Add:    Value of Furniture")
                    clsSTIncome.AddRow("        10% p.a. of Cost of Furniture", , dblValueOfFurnitureByEmp)
                    clsSTIncome.AddRow("        Rent of Hired Furniture", , dblValueOfFurnitureHired, , , clsSTIncome.Line)
                    clsSTIncome.AddRow("", , , dblValuePerkAcco4, , , clsSTIncome.Line)
                    clsSTIncome.AddRow("  Valuation of Furnished Accomodation", , , dblValuePerkAcco3 + dblValuePerkAcco4, , , clsSTIncome.Line)
                End If
            End If

            ' The concessional-rate lines appear only when the employee paid rent; otherwise the
            ' unfurnished or furnished total already stands as the value.
            If Val(txtRentChargedbyEyer.Text) <> 0 Then
                clsSTIncome.AddRow("  Less:    Total amount paid by the Employee", , , Val(txtRentChargedbyEyer.Text), , , clsSTIncome.Line)
                clsSTIncome.AddRow("  Taxable Value of Accomodation Provided at Consessional Rate", , , dblTotalValuePerkAcco43)
            End If


            ' The salary base is itemised only for the option that used it. The amounts come from
            ' column 5, while the calculation summed column 3.
            If rdoAccoOther.Checked Then
                clsSTIncome.AddRow()
                clsSTIncome.AddRow("  **Salary for valuation of Accomodation Perk:")

                For count = 0 To sprAllowance_Sheet1.NonEmptyRowCount - 1

                    strName = sprAllowance_Sheet1.Cells(count, 0).Text
                    Select Case strName

                        Case "Basic*"
                            clsSTIncome.AddRow("        Basic Pay", sprAllowance_Sheet1.Cells(count, 5).Text)
                        Case "Dearness Allowance"
                            clsSTIncome.AddRow("        DA", sprAllowance_Sheet1.Cells(count, 5).Text)
                        Case "Dearness Pay"
                            clsSTIncome.AddRow("        Dearness Pay", sprAllowance_Sheet1.Cells(count, 5).Text)
                        Case "Commission"
                            clsSTIncome.AddRow("        Comission", sprAllowance_Sheet1.Cells(count, 5).Text)
                        Case "Bonus"
                            clsSTIncome.AddRow("        Bonus", sprAllowance_Sheet1.Cells(count, 5).Text)
                    End Select
                Next
                If dblOtherPerkValue <> 0 Then
                    clsSTIncome.AddRow("        Taxable Allowances", dblOtherPerkValue)
                End If
                ' This sets the Und1 column of the most recently added row to clsSTIncome.Line
                ' before the annual salary base total is added under it.
                clsSTIncome.dtReport.Rows(clsSTIncome.dtReport.Rows.Count - 1)("Und1") = clsSTIncome.Line
                clsSTIncome.AddRow("", dblSalary4Perk * Val(txtRentFreeAccoM.Text))
            End If
            clsSTIncome.AddRow()
        End If

        If dblMotorCarExp > 0 Then
            intSrl = intSrl + 1
            If rdoMotorCar.Checked Then
                strPerkDesc = "• Motor Car: "
                ' The engine capacity is described only while the capacity options are enabled.
                If rdoBelow16Lit.Enabled Then
                    blnValue1 = True
                    If blnValue1 = rdoBelow16Lit.Checked Then
                        strPerkDesc = strPerkDesc & "Cubic Capacity of engine " & rdoBelow16Lit.Text
                    Else
                        If blnValue1 = rdoAbove16Lit.Checked Then
                            strPerkDesc = strPerkDesc & "Cubic Capacity of engine " & rdoAbove16Lit.Text
                        End If
                    End If
                End If
            Else
                strPerkDesc = "• Other Automotive"
            End If

            clsSTIncome.AddRow(strPerkDesc)
            ' Owner, maintainer and purpose are each taken from whichever option is selected, and
            ' left blank if none is.
            strPerkDesc = "  Owned By: "
            blnValue1 = True
            If blnValue1 = rdoOwnEmployer.Checked Then
                strPerkDesc = strPerkDesc & rdoOwnEmployer.Text
            Else
                If blnValue1 = rdoOwnEmployee.Checked Then
                    strPerkDesc = strPerkDesc & rdoOwnEmployee.Text
                End If
            End If

            strPerkDesc = strPerkDesc & " and Maintained By: "
            blnValue2 = True
            If blnValue2 = rdoMaintEmployer.Checked Then
                strPerkDesc = strPerkDesc & rdoMaintEmployer.Text
            Else
                If blnValue2 = rdoMaintEmployee.Checked Then
                    strPerkDesc = strPerkDesc & rdoMaintEmployee.Text
                End If
            End If
            clsSTIncome.AddRow(strPerkDesc)

            strPerkDesc = "  Purpose of Usage: "
            blnValue4 = True
            If blnValue4 = rdoBothPourpose.Checked Then
                strPerkDesc = strPerkDesc & rdoBothPourpose.Text
            Else
                If blnValue4 = rdoPrivatePourpose.Checked Then
                    strPerkDesc = strPerkDesc & rdoPrivatePourpose.Text
                End If
            End If
            clsSTIncome.AddRow(strPerkDesc)
            ' The actual expense row appears only when its box is enabled and non-zero; its
            ' caption is read from Label18.
            If txtActualMotorExp.Enabled And Val(txtActualMotorExp.Text) <> 0 Then
                clsSTIncome.AddRow("  " & Label18.Text, , Val(txtActualMotorExp.Text))
            End If
            ' This rebuilds the per-month description for the both-purposes case. The rate text is
            ' chosen separately from the calculation above, so both must be changed together.
            If rdoBothPourpose.Checked Then
                If rdoOwnEmployer.Checked Then
                    strPerkDesc = "  Value of Motor Car Perk (Rs. "
                    If rdoMaintEmployer.Checked Then
                        If rdoBelow16Lit.Checked Then
                            strPerkDesc = strPerkDesc & "1800 x "
                        Else
                            strPerkDesc = strPerkDesc & "2400 x "
                        End If
                    Else
                        If rdoBelow16Lit.Checked Then
                            strPerkDesc = strPerkDesc & "400 x "
                        Else
                            strPerkDesc = strPerkDesc & "900 x "
                        End If
                    End If
                    strPerkDesc = strPerkDesc & txtCarForMonths.Text & " months)"
                    clsSTIncome.AddRow(strPerkDesc, , dblMotorCarExp)
                    If chkDriverProvided.Checked Then
                        clsSTIncome.AddRow("  Salary to Chauffeur ( Rs. 900  x " & txtCarForMonths.Text & " months)", , dblChauffeurExp)
                    End If

                Else
                    ' For an employee-owned car, the deducted allowance is printed with its amount
                    ' computed here: 1,800 or 2,400 per month.
                    strPerkDesc = "  Less: Rs. "
                    If rdoBelow16Lit.Checked Then
                        strPerkDesc = strPerkDesc & "1800 x "
                        dbAmtGiven = 1800 * Val(txtCarForMonths.Text)
                    Else
                        strPerkDesc = strPerkDesc & "2400 x "
                        dbAmtGiven = 2400 * Val(txtCarForMonths.Text)
                    End If

                    strPerkDesc = strPerkDesc & txtCarForMonths.Text & " months"
                    clsSTIncome.AddRow(strPerkDesc, , dbAmtGiven)

                    If chkDriverProvided.Checked Then
                        clsSTIncome.AddRow("          Rs. 900 x " & txtCarForMonths.Text & " months for chauffeur provided", , 900 * Val(txtCarForMonths.Text))
                    End If

                End If
            Else
                If rdoOwnEmployer.Checked Then
                    clsSTIncome.AddRow("  Amount representing normal wear & tear of the motor car", , Val(txtDepreciationOnCar.Text))
                End If
            End If
            ' Marks the last row added before the car total with clsSTIncome.Line. The total shown
            ' adds the chauffeur value to the car value.
            clsSTIncome.dtReport.Rows(clsSTIncome.dtReport.Rows.Count - 1)("Und2") = clsSTIncome.Line
            clsSTIncome.AddRow("  Taxable Value of the Perk Motor Car/Other Automotive", , , dblMotorCarExp + dblChauffeurExp)
            clsSTIncome.AddRow()
        End If

        If intGasElecWaterValue <> 0 Then
            intSrl = intSrl + 1
            clsSTIncome.AddRow("• Gas, Electricity or Water")

            If Val(txtGasAmountPaid.Text) > 0 Then
                clsSTIncome.AddRow("  Supplied From outside agencies -")
                clsSTIncome.AddRow("  Amount paid by the employer to Agencies", , Val(txtGasAmountPaid.Text))
            End If

            If Val(txtGasMfgCost.Text) > 0 Then
                clsSTIncome.AddRow("  Supplied from Own Sources -")
                clsSTIncome.AddRow("  Manufacturing cost incurred by the employer", , Val(txtGasMfgCost.Text))
            End If
            ' A subtotal row is added only when both supply sources have amounts.
            If Val(txtGasAmountPaid.Text) > 0 And Val(txtGasMfgCost.Text) > 0 Then
                clsSTIncome.dtReport.Rows(clsSTIncome.dtReport.Rows.Count - 1)("Und2") = clsSTIncome.Line
                clsSTIncome.AddRow("", Val(txtGasAmountPaid.Text) + Val(txtGasMfgCost.Text))
            End If
            If Val(txtGasAmtByEmployee.Text) > 0 Then
                clsSTIncome.AddRow("  Less: amount paid by the employee for this facility", , Val(txtGasAmtByEmployee.Text))
            End If
            ' This same marking step is repeated before each section total that follows.
            clsSTIncome.dtReport.Rows(clsSTIncome.dtReport.Rows.Count - 1)("Und2") = clsSTIncome.Line
            clsSTIncome.AddRow("  Taxable Value of Gas, Electricity and Water Perk", , , intGasElecWaterValue)
            clsSTIncome.AddRow()
        End If

        If dblPerkValueForServants > 0 Then
            intSrl = intSrl + 1
            clsSTIncome.AddRow("• Free Domastic Servants")

            If Val(txtServantSalEmployer.Text) > 0 Then
                clsSTIncome.AddRow("  Salary Paid by Employer to domastic servants", , Val(txtServantSalEmployer.Text))
                If Val(txtServantSalEmployee.Text) > 0 Then
                    clsSTIncome.AddRow("  Less: Amount paid by the employee for this service", , Val(txtServantSalEmployee.Text))
                End If
            End If

            clsSTIncome.dtReport.Rows(clsSTIncome.dtReport.Rows.Count - 1)("Und2") = clsSTIncome.Line

            clsSTIncome.AddRow("  Taxable value of Domastic Servants perk", , , dblPerkValueForServants)
            clsSTIncome.AddRow()
        End If

        ' This section depends on the check box alone. It prints the non-taxable items as well,
        ' even when the taxable medical value is zero.
        If chkMedicalFacilities.Checked Then
            intSrl = intSrl + 1
            clsSTIncome.AddRow("• Medical Facilities")

            If Val(txtApprovedHospital.Text) <> 0 Then
                clsSTIncome.AddRow("  " & Label33.Text & " (Not Taxable)", Val(txtApprovedHospital.Text))
            End If

            If Val(txtEmployerHospital.Text) <> 0 Then
                clsSTIncome.AddRow("  " & Label39.Text & " (Not Taxable)", Val(txtEmployerHospital.Text))
            End If

            If Val(txtMedInsu.Text) <> 0 Then
                clsSTIncome.AddRow("  " & Label37.Text & " (Not Taxable)", Val(txtMedInsu.Text))
            End If

            ' From 2019-20 the full amount is taxable, so the 15,000 exemption note is dropped
            ' from the caption.
            If Val(txtOtherHospital.Text) <> 0 And strAY >= "2019-20" Then
                clsSTIncome.AddRow("  " & Label38.Text, , Val(txtOtherHospital.Text), , , clsSTIncome.Line)
                clsSTIncome.AddRow("  Taxable value of Medical Perk", , , intMedicalFacilities)
            ElseIf Val(txtOtherHospital.Text) <> 0 Then
                clsSTIncome.AddRow("  " & Label38.Text & " (Exempt upto Rs. 15,000 p.a.)", , Val(txtOtherHospital.Text), , , clsSTIncome.Line)
                clsSTIncome.AddRow("  Taxable value of Medical Perk", , , intMedicalFacilities)
            End If
            clsSTIncome.AddRow()
        End If

        If intEduFacilities <> 0 Then
            intSrl = intSrl + 1
            clsSTIncome.AddRow("• Free Education of family member")
            If Val(txtEduCost1.Text) > 0 Then
                clsSTIncome.AddRow("  Institution not maintained by employer -")
                clsSTIncome.AddRow("  Reimbursement of expenditure incurred by employee", , Val(txtEduCost1.Text))
            End If

            If Val(txtEduCost2.Text) > 0 Then
                clsSTIncome.AddRow("  Institution maintained by employer -")
                clsSTIncome.AddRow("  Resonable cost of education in similar institute in excess of Rs. 1,000 per month per child", , Val(txtEduCost2.Text))
            End If
            ' A subtotal of both education costs is added only when both have amounts.
            If Val(txtEduCost1.Text) > 0 And Val(txtEduCost2.Text) > 0 Then
                clsSTIncome.dtReport.Rows(clsSTIncome.dtReport.Rows.Count - 1)("Und2") = clsSTIncome.Line
                clsSTIncome.AddRow("", , , Val(txtEduCost1.Text) + Val(txtEduCost2.Text))
            End If
            If Val(txtEduCostByEmployee.Text) > 0 Then
                clsSTIncome.AddRow("  Less: Amount paid by the employee for this facility", , Val(txtEduCostByEmployee.Text))
            End If
            clsSTIncome.dtReport.Rows(clsSTIncome.dtReport.Rows.Count - 1)("Und2") = clsSTIncome.Line

            clsSTIncome.AddRow("  Taxable value of Education Perk ", , , intEduFacilities)
            clsSTIncome.AddRow()
        End If


        If dblValuePerkTill16 > 0 Then
            intSrl = intSrl + 1
            clsSTIncome.AddRow("• Transfer of movable asset ")
            For count = 0 To sprAssetPerk_Sheet1.NonEmptyRowCount - 1
                ' Grid rows with a blank asset name are skipped. The row number printed is the
                ' grid row number, so gaps can appear.
                If sprAssetPerk_Sheet1.Cells(count, 0).Text <> "" Then
                    clsSTIncome.AddRow(Str(count + 1) & ". Cost of " & sprAssetPerk_Sheet1.Cells(count, 0).Text & " used by the employer for" & Str(sprAssetPerk_Sheet1.Cells(count, 2).Text) & " yrs before transfer", sprAssetPerk_Sheet1.Cells(count, 1).Text)

                    strPerkDesc = "  Less: Normal wear and tear calculated @"

                    ' The depreciation rate text depends on the asset name. Any other name leaves
                    ' the rate blank in the caption.
                    Select Case sprAssetPerk_Sheet1.Cells(count, 0).Text.Trim

                        Case "Computer and Electronic item"
                            strPerkDesc = strPerkDesc & " 50%"
                        Case "Motor Car"
                            strPerkDesc = strPerkDesc & " 20%"
                        Case "Others"
                            strPerkDesc = strPerkDesc & " 10%"
                    End Select
                    strPerkDesc = strPerkDesc & " by reducing balance method"


                    clsSTIncome.AddRow(strPerkDesc,
                                       sprAssetPerk_Sheet1.Cells(count, 3).Text, , , clsSTIncome.Line)

                    clsSTIncome.AddRow("  Written down value of the asset at the time of transfer", sprAssetPerk_Sheet1.Cells(count, 4).Text)

                    ' The charge row appears only when the employee paid something; either way the
                    ' taxable value is read from column 6.
                    If Val(sprAssetPerk_Sheet1.Cells(count, 5).Text) > 0 Then
                        clsSTIncome.AddRow("  Less: Amount charged to the employee for the asset", sprAssetPerk_Sheet1.Cells(count, 5).Text)
                    End If

                    clsSTIncome.dtReport.Rows(clsSTIncome.dtReport.Rows.Count - 1)("Und1") = clsSTIncome.Line
                    clsSTIncome.AddRow("  Taxable value for the asset transfer ", , sprAssetPerk_Sheet1.Cells(count, 6).Text)
                End If
            Next
            clsSTIncome.dtReport.Rows(clsSTIncome.dtReport.Rows.Count - 1)("Und2") = clsSTIncome.Line
            clsSTIncome.AddRow("  Taxable value for Transfer of movable asset", , , dblValuePerkTill16)
            clsSTIncome.AddRow()

        End If

        If dblPerkValueAsPerRule11 > 0 Then
            intSrl = intSrl + 1
            clsSTIncome.AddRow("• Gift Perk (exempt if below Rs. 5,000)", , , dblPerkValueAsPerRule11)
            clsSTIncome.AddRow()
        End If

        If dblPerkValueAsPerRule13 > 0 Then
            intSrl = intSrl + 1
            clsSTIncome.AddRow("• Specified Securities or sweat equity shares alloted transfered to employees", , , dblPerkValueAsPerRule13)
            clsSTIncome.AddRow()
        End If

        If dblPerkValueAsPerRule12 > 0 Then
            intSrl = intSrl + 1
            clsSTIncome.AddRow("• " & txtOtherPerkName.Text, , , dblPerkValueAsPerRule12)
            clsSTIncome.AddRow()
        End If

        ' The combined total is shown only when more than one section was printed. A single
        ' section already ends with its own total.
        If intSrl > 1 Then
            clsSTIncome.AddRow("  Valuation of Perquisites u/s 17(2)", , , dblNewTotalValue, , , clsSTIncome.Line)
        End If

        ' Saves the rows added to dtReport back through the same SELECT that loaded it.
        UpdateDataSet(strSQL1, clsSTIncome.dtReport)

ExitPart:
        Exit Sub

' After logging and reporting, execution resumes at ExitPart, so the caller sees a normal return.
ErrPart:
        Dim strProcName As String
        strProcName = "frmSalary - ComputePerquisite()"
        LogError(strProcName)
        ReportErrors()
        Resume ExitPart

    End Sub
End Class
