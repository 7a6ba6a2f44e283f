' Computes two late-filing fees and the advance-tax interest for the tax detail form. It reads the
' form's text boxes, masked dates, spreadsheet sheets and shared fields, and writes the results
' back into the same controls. CalculateInterest234F skips cases the return index shows as already
' filed or filed in time, totals gross income and tests it against a limit chosen by status,
' regime and age. It then writes fixed fee amounts and a tooltip. CalculateInterest234C either
' hands section 89 relief cases to a dedicated routine or picks a tax base, runs a company or
' non-company installment routine, writes each installment into columns 5 and 6 of the advance tax
' sheet and refreshes totals.
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    Public Sub CalculateInterest234F()
        Dim blnIsFurtherUpdatedReturnF, blnLimitCrossed As Boolean
        Dim strTooltipMessageF As String
        Dim dblGrossTotlIncF As Double

        ' Both boxes are reset first, so every Exit Sub below leaves zero fees rather than an
        ' earlier figure. Assessment years are compared as strings throughout, so ordering follows
        ' text order.
        txt234F.Text = CStr(0)
        txt234I.Text = CStr(0)
        '******************* Calculation of Interest to be paid under section 234F *******************

        If strAY > BriteRexMain.strAY2017_18 Then
            '*********************************************
            '17Feb2023
            If mskDueDate.Text = "  /  /" Then
                ' Without a due date nothing can be compared, so the fees stay at zero and the
                ' tooltip is not updated.
                Exit Sub
            End If


            ' Scans the return history grid on the assessee index form. Column 0 is matched to the
            ' year, column 4 must hold at least 14 characters, column 6 carries the section and
            ' column 1 a date.
            For roF As Int16 = 0 To CType(frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1, Int16)
                '24Feb2023 issue resolved for empty Ack No. column value
                If strAY = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(roF, 0).Text()) And Len(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(roF, 4).Text()) >= 14 And Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(roF, 6).Text()) = "139(1)" Then '29Nov2019
                    ' A row for this year with 139(1) in column 6 means no fee applies, so both
                    ' boxes stay at zero.
                    Exit Sub
                End If

                '30Nov2019
                '18May2023-Condition added for Acknowledgement No. column should not be empty in excel conversion
                If strAY = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(roF, 0).Text() And Len(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(roF, 4).Text()) >= 14 And (frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(roF, 3).Text()) = "Original" And Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(roF, 6).Text()) = "" And IsDate(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(roF, 1).Text()) Then
                    ' An Original row with a blank column 6, dated before the due date, counts as
                    ' filed in time. The strict comparison means a date equal to the due date does
                    ' not stop the calculation.
                    If CDate(mskDueDate.Text) > CDate(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(roF, 1).Text()) Then
                        Exit Sub
                    End If
                End If
            Next

            ' blnLimitCrossed later drives the 234F fee and blnIsFurtherUpdatedReturnF the 234I
            ' fee; both start False on each call.
            blnIsFurtherUpdatedReturnF = False
            blnLimitCrossed = False
            dblGrossTotlIncF = 0.0

            Select Case strAY
                Case BriteRexMain.strAY2019_20
                    If IsDate(mskDueDate.Text) Then
                        ' For this year a return dated up to 31/10/2019 against a 30/09/2019 due
                        ' date is treated as not late. CDate reads these literals in the current
                        ' culture's date order.
                        If CDate(mskReturnDate.Text) <= CDate("31/10/2019") And CDate(mskDueDate.Text) = CDate("30/09/2019") Then '21Mar2020
                            Exit Sub
                        End If
                    End If
                Case BriteRexMain.strAY2018_19
                    '15May2018
                    If IsDate(mskDueDate.Text) Then
                        If CDate(mskReturnDate.Text) <= CDate("31/10/2018") And CDate(mskDueDate.Text) = CDate("30/09/2018") Then
                            Exit Sub
                        End If
                    End If
            End Select

            '1. Interest under section 234F
            If IsDate(mskReturnDate.Text) And IsDate(mskDueDate.Text) Then
                ' Only a return dated strictly after the due date is examined; a return on the due
                ' date keeps zero fees.
                If CDate(mskReturnDate.Text) > CDate(mskDueDate.Text) Then
                    'Calculate Salary Income after CY Adjustment
                    dblGrossTotlIncF = dblSalaryIncomeAftCurrSetoff + dblTotSI

                    '11May2021
                    If dtIncomeAfterSetoff.Rows.Count > 0 Then
                        ' Adds each row's CurrYearIncome. Val turns a blank or non-numeric cell
                        ' into 0, so such rows add nothing.
                        For ro As Int16 = 0 To CType(dtIncomeAfterSetoff.Rows.Count - 1, Int16)
                            dblGrossTotlIncF = dblGrossTotlIncF + Val(dtIncomeAfterSetoff.Rows(ro)("CurrYearIncome").ToString)
                        Next
                    End If

                    ' Only a positive casual income is added; zero or a negative figure leaves the
                    ' total unchanged.
                    If dblCasualIncome > 0 Then '13Jan2024
                        dblGrossTotlIncF = dblGrossTotlIncF + dblCasualIncome
                    End If

                    ' Chooses the income limit by status. Example: an individual under the new
                    ' regime, with a year from strAY2024_25 up to but not including strAY2026_27
                    ' and a gross of 320000, exceeds 300000 and crosses the limit; exactly 300000
                    ' does not.
                    Select Case strAssesseeStatus '13Jan2024
                        '25Feb2025-Added new condition for new tax regime and adjusted limit
                        Case "Individual"
                            '09Feb2026
                            If strAY >= BriteRexMain.strAY2026_27 And blnNewTaxRegime Then
                                ' From strAY2026_27 under the new regime, crossing 400000 also
                                ' marks the case for the 234I fee.
                                If dblGrossTotlIncF > 400000 Then
                                    blnLimitCrossed = True
                                    blnIsFurtherUpdatedReturnF = True
                                End If
                            ElseIf strAY >= BriteRexMain.strAY2024_25 And blnNewTaxRegime Then
                                If dblGrossTotlIncF > 300000 Then
                                    blnLimitCrossed = True
                                End If
                            Else
                                ' Age-based limits apply only to residents; a non-resident senior
                                ' falls through to the 250000 limit.
                                If blnVerySeniorCitizen And strResStatus = "Resident" Then
                                    If dblGrossTotlIncF > 500000 Then
                                        blnLimitCrossed = True
                                    End If
                                ElseIf blnSeniorCitizen And strResStatus = "Resident" Then
                                    If dblGrossTotlIncF > 300000 Then
                                        blnLimitCrossed = True
                                    End If
                                Else
                                    If dblGrossTotlIncF > 250000 Then
                                        blnLimitCrossed = True
                                    End If
                                End If

                            End If
                        Case "HUF" '13Jan2024
                            '09Feb2026
                            If strAY >= BriteRexMain.strAY2026_27 And blnNewTaxRegime Then
                                If dblGrossTotlIncF > 400000 Then
                                    blnLimitCrossed = True
                                    blnIsFurtherUpdatedReturnF = True
                                End If
                            ElseIf strAY >= BriteRexMain.strAY2024_25 And blnNewTaxRegime Then
                                If dblGrossTotlIncF > 300000 Then
                                    blnLimitCrossed = True
                                End If
                            Else
                                If dblGrossTotlIncF > 250000 Then
                                    blnLimitCrossed = True
                                End If
                            End If

                        Case "AOP", "AOP(Trust)", "BOI", "Society Regd under Societies Regd Act", "Trust/Institution Regd u/s 12A" '17Oct2023-Clubbed AOP(Trust)
                            If strAY = BriteRexMain.strAY2023_24 And UCase(strAssesseeStatus.Contains("Trust")) Then
                                ' The due date box itself is overwritten for trust statuses in
                                ' that year, so the comparisons below and any later reader of
                                ' mskDueDate see 30/11/2023.
                                mskDueDate.Text = "30/11/2023"
                            End If

                            '09Feb2026
                            If strAY >= BriteRexMain.strAY2026_27 And blnNewTaxRegime Then
                                ' And binds tighter than Or, so any positive tax on returned
                                ' income crosses the limit regardless of dates or income.
                                If CDate(mskReturnDate.Text) >= CDate(mskDueDate.Text) And dblGrossTotlIncF > 400000 _
                            Or Val(txtTaxOnReturnedIncome.Text) > 0 Then
                                    blnLimitCrossed = True
                                End If
                            ElseIf strAY >= BriteRexMain.strAY2024_25 And blnNewTaxRegime Then
                                If CDate(mskReturnDate.Text) >= CDate(mskDueDate.Text) And dblGrossTotlIncF > 300000 _
                            Or Val(txtTaxOnReturnedIncome.Text) > 0 Then
                                    blnLimitCrossed = True
                                End If
                            Else
                                If CDate(mskReturnDate.Text) >= CDate(mskDueDate.Text) And dblGrossTotlIncF > 250000 _
                            Or Val(txtTaxOnReturnedIncome.Text) > 0 Then
                                    blnLimitCrossed = True
                                    '09Feb2026
                                    If strAY >= BriteRexMain.strAY2026_27 Then
                                        ' In this branch a year at or after strAY2026_27 implies
                                        ' the new regime is not chosen, and only then is the 234I
                                        ' flag set.
                                        blnIsFurtherUpdatedReturnF = True
                                    End If
                                End If
                            End If


                        Case Else
                            '10Jan2024
                            If CDate(mskReturnDate.Text) >= CDate(mskDueDate.Text) Then
                                ' Other statuses have no income threshold: a return on or after
                                ' the due date crosses the limit.
                                blnLimitCrossed = True
                                If strAY >= BriteRexMain.strAY2026_27 Then
                                    blnIsFurtherUpdatedReturnF = True
                                End If
                            End If
                    End Select

                    '29Aug2023-Interest u/s 234i
                    If blnIsFurtherUpdatedReturnF = True Then
                        ' The 234I window runs from after 31 December of strAYLeft to 31 March of
                        ' the next year. With strAYLeft 2025, a return dated 15/02/2026 qualifies
                        ' and one dated 01/04/2026 does not.
                        If CDate(mskReturnDate.Text) > CDate("31/12/" & strAYLeft) And CDate(mskReturnDate.Text) <= CDate("31/03/" & Val(strAYLeft + 1).ToString) Then
                            ' The fee is 1000 when LTCG plus income is at most 500000, else 5000;
                            ' blank boxes count as 0.
                            If Val(txtLTCG.Text) + Val(txtIncome.Text) <= 500000 Then
                                txt234I.Text = CStr(1000)
                            Else
                                txt234I.Text = CStr(5000)
                            End If
                        End If
                    End If


                    If blnLimitCrossed = True Then
                        ' From strAY2021_22 the 234F fee depends only on this income test.
                        If strAY >= BriteRexMain.strAY2021_22 Then
                            If Val(txtLTCG.Text) + Val(txtIncome.Text) <= 500000 Then '16Nov2022-Added as per #25114
                                txt234F.Text = CStr(1000)
                            Else
                                txt234F.Text = CStr(5000)
                            End If
                        Else
                            If Val(txtLTCG.Text) + Val(txtIncome.Text) <= 500000 Then '16Nov2022-Added as per #25114
                                txt234F.Text = CStr(1000)
                            Else '26Nov2021
                                ' For earlier years above 500000, a return dated on or after 1
                                ' January following strAYLeft costs 10000. With strAYLeft 2018, a
                                ' return dated 10/01/2019 gives 10000, while 15/12/2018 gives 5000
                                ' through either remaining branch.
                                If CDate(mskReturnDate.Text) >= CDate("01/01/" & Val(strAYLeft + 1).ToString) Then
                                    '26Nov2021
                                    txt234F.Text = CStr(10000)
                                ElseIf CDate(mskReturnDate.Text) > CDate("01/08/" & strAYLeft) Then
                                    txt234F.Text = CStr(5000)
                                Else
                                    txt234F.Text = CStr(5000)
                                End If
                            End If

                        End If
                    End If

                End If
            End If


            ' Reached whenever the method does not exit early. When the return was not late, the
            ' tooltip shows a gross total of 0.
            strTooltipMessageF = "Gross Total Income Rs. " & dblGrossTotlIncF.ToString & vbNewLine & " If the Gross Total Income (before allowing any deductions under section 80C to 80U) exceeds the basic exemption limit." & vbNewLine & " if Total Income < 5 Lakh then Late Fee Rs. 1000 otherwise before 31 December Rs. Five Thousand after 31 December Ten Thousand."
            ToolTip1.SetToolTip(txt234F, strTooltipMessageF)

        End If

    End Sub

    ''' <summary>
    ''' Computes 234C interest per advance tax installment and writes it into the advance tax sheet.
    ''' Only the first NonEmptyRowCount rows of each grid are read.
    ''' </summary>
    Public Sub CalculateInterest234C()
        Dim dblTotal89ReliefIncome234C As Double
        If sprReliefDetails_Sheet1.NonEmptyRowCount > 0 Then
            ' Sums column 1 of each relief row whose column 0 reads 89; Val of a non-numeric value
            ' gives 0.
            For ro As Integer = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
                If sprReliefDetails_Sheet1.Cells(ro, 0).Text = "89" Then
                    dblTotal89ReliefIncome234C = dblTotal89ReliefIncome234C + Val(sprReliefDetails_Sheet1.Cells(ro, 1).Value)
                End If
            Next
        End If
        Dim dblQ1f As Double, dblQ2f As Double, dblQ3f As Double, dblQ4f As Double, dblQ4cf As Double
        Dim dblq1c As Double, dblq2c As Double, dblq3c As Double, dblq4c As Double, dblq4cc As Double
        '27Feb2026
        If strAY >= BriteRexMain.strAY2026_27 And dblTotal89ReliefIncome234C > 0 And str234Cfor89Relief = "True" Then
            ' With section 89 relief present, the dedicated routine handles 234C. None of the
            ' quarter logic below runs, including the sheet total refresh.
            CalculateInterest234CFor89Relief()
            '09Oct2025
        ElseIf strAY >= BriteRexMain.strAY2025_26 And dblTotal89ReliefIncome234C > 0 Then
            CalculateInterest234CFor89Relief()
        Else


            ' And binds tighter than Or, so interest is skipped when tax after TDS is below 10000,
            ' or for a resident senior or very senior without business income. Example: 9999
            ' skips, 10000 continues.
            If Val(txtTaxAftTDS.Text) < 10000 Or strResStatus = "Resident" And (blnSeniorCitizen Or blnVerySeniorCitizen) And blnBPIncome = False Then '25/02/2025-Business and Profession Income
                '20Mar2017
                txt234C.Text = CStr(0)
                For ro As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                    ' Columns 5 and 6 hold the per-installment figures, so they are cleared before
                    ' the totals are recomputed.
                    sprAdvanceTax_Sheet1.Cells(ro, 5).Text = ""
                    sprAdvanceTax_Sheet1.Cells(ro, 6).Text = ""
                Next
                CalculateAdvTaxSheetTotal()
                Exit Sub
            End If

            'Starts-3Dec2025
            Dim dblTAxAfterSetOffIncome As Double

            If strAY >= BriteRexMain.strAY2017_18 Then '16Apr2019-Added if expression when tax amount and baseamount income of non company is same 
                ' a = b = False evaluates as (a = b) = False, so this branch runs when the regular
                ' and 44AD tax figures differ and the regular tax is positive.
                If Val(txtTaxAftTDS.Text) = Val(txtTaxAfterTDS44AD.Text) = False And Val(txtTaxAftTDS.Text) > 0 Then '16Apr2019-Not applicable for company
                    ' With neither 44AD tax nor 44AD income, the difference equals the full
                    ' regular tax. With 44AD income and a 44AD tax of zero or less, that 44AD
                    ' figure is the base. Otherwise a negative 44AD tax falls back to the regular
                    ' tax and any other 44AD tax is used.
                    If Val(txtTaxAfterTDS44AD.Text) = 0 And dbl44ADIncomeForInterest = 0 Then
                        dblTAxAfterSetOffIncome = Val(txtTaxAftTDS.Text) - Val(txtTaxAfterTDS44AD.Text)
                    ElseIf Val(txtTaxAfterTDS44AD.Text) <= 0 And dbl44ADIncomeForInterest > 0 Then
                        dblTAxAfterSetOffIncome = Val(txtTaxAfterTDS44AD.Text)
                    Else
                        If Val(txtTaxAfterTDS44AD.Text) < 0 Then
                            dblTAxAfterSetOffIncome = Val(txtTaxAftTDS.Text)
                        Else
                            dblTAxAfterSetOffIncome = Val(txtTaxAfterTDS44AD.Text)
                        End If
                    End If
                    CalculateInterest234CCompnany(Val(dblTAxAfterSetOffIncome), dblQ1f, dblQ2f, dblQ3f, dblQ4f, dblQ4cf, dblq1c, dblq2c, dblq3c, dblq4c, dblq4cc)
                Else
                    ' When both figures are equal and 44AD applies, the base is their difference,
                    ' which is 0. Example: both 50000 with 44AD income gives a base of 0.
                    If Val(txtTaxAftTDS.Text) = Val(txtTaxAfterTDS44AD.Text) And (Val(txtTaxAfterTDS44AD.Text) > 0 Or dbl44ADIncomeForInterest > 0) Then
                        dblTAxAfterSetOffIncome = Val(txtTaxAftTDS.Text) - Val(txtTaxAfterTDS44AD.Text)
                        CalculateInterest234CCompnany(Val(dblTAxAfterSetOffIncome), dblQ1f, dblQ2f, dblQ3f, dblQ4f, dblQ4cf, dblq1c, dblq2c, dblq3c, dblq4c, dblq4cc)
                    Else
                        '16Apr2019-Added, if expression when tax amount and baseamount income of non company is same- calculate interest on totaltax amount, not on base amount if not company
                        CalculateInterest234CCompnany(Val(txtTaxAftTDS.Text), dblQ1f, dblQ2f, dblQ3f, dblQ4f, dblQ4cf, dblq1c, dblq2c, dblq3c, dblq4c, dblq4cc)
                    End If
                End If
                ' Rows 0 to 4 receive the five installment figures, with the first output set in
                ' column 5 and the second in column 6.
                sprAdvanceTax_Sheet1.Cells(0, 5).Value = dblQ1f
                sprAdvanceTax_Sheet1.Cells(0, 6).Value = dblq1c
                sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblQ2f
                sprAdvanceTax_Sheet1.Cells(1, 6).Value = dblq2c
                sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblQ3f
                sprAdvanceTax_Sheet1.Cells(2, 6).Value = dblq3c
                sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblQ4f
                sprAdvanceTax_Sheet1.Cells(3, 6).Value = dblq4c
                sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblQ4cf
                sprAdvanceTax_Sheet1.Cells(4, 6).Value = dblq4cc
            ElseIf strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Then
                '23Mar2021
                CalculateInterest234CCompnany(Val(txtTaxAftTDS.Text), dblQ1f, dblQ2f, dblQ3f, dblQ4f, dblQ4cf, dblq1c, dblq2c, dblq3c, dblq4c, dblq4cc)
                sprAdvanceTax_Sheet1.Cells(0, 5).Value = dblQ1f
                sprAdvanceTax_Sheet1.Cells(0, 6).Value = dblq1c
                sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblQ2f
                sprAdvanceTax_Sheet1.Cells(1, 6).Value = dblq2c
                sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblQ3f
                sprAdvanceTax_Sheet1.Cells(2, 6).Value = dblq3c
                sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblQ4f
                sprAdvanceTax_Sheet1.Cells(3, 6).Value = dblq4c
                sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblQ4cf
                sprAdvanceTax_Sheet1.Cells(4, 6).Value = dblq4cc
            Else
                ' For non-companies before strAY2017_18, the 44AD tax is the base when it differs
                ' from the regular tax and 44AD applies; otherwise the full regular tax is used.
                If Val(txtTaxAftTDS.Text) = Val(txtTaxAfterTDS44AD.Text) = False And (Val(txtTaxAfterTDS44AD.Text) > 0 Or dbl44ADIncomeForInterest > 0) Then

                    CalculateInterest234COtherThanComp(Val(txtTaxAfterTDS44AD.Text), dblQ1f, dblQ2f, dblQ3f, dblQ4f, dblq1c, dblq2c, dblq3c, dblq4c)
                Else
                    CalculateInterest234COtherThanComp(Val(txtTaxAftTDS.Text), dblQ1f, dblQ2f, dblQ3f, dblQ4f, dblq1c, dblq2c, dblq3c, dblq4c)
                End If
                ' The four non-company installments go to rows 1 to 4; row 0 is not written here
                ' and keeps what it held.
                sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblQ1f
                sprAdvanceTax_Sheet1.Cells(1, 6).Value = dblq1c
                sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblQ2f
                sprAdvanceTax_Sheet1.Cells(2, 6).Value = dblq2c
                sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblQ3f
                sprAdvanceTax_Sheet1.Cells(3, 6).Value = dblq3c
                sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblQ4f
                sprAdvanceTax_Sheet1.Cells(4, 6).Value = dblq4c
            End If
            'End-3Dec2025
            '217 - Changed condition to skip interest calc if btnMAT.Text = "AMT"

            If btnMAT.Text = "MAT" Or btnMAT.Text = "AMT" Then
            Else
                ' Outside MAT and AMT modes, the capital gains routine runs in several cases:
                ' flagged and non-zero gains, advance tax calculation on, positive 115BBDA or
                ' dividend income, or positive casual income from strAY2022_23. Because And binds
                ' before Or, blnAdvTaxCalc alone is enough.
                If dtIncomeHead.Rows.Count > 0 Then
                    If dtIncomeHead.Rows(0)("CG").ToString = "1" And (Val(txtLTCG.Text) <> 0 Or Val(txtSTCG111A.Text) <> 0 Or Val(txtSTCG30.Text) <> 0 Or Val(txtSTCGNormal.Text) <> 0 Or Val(txtLTCG.Text) <> 0) Or blnAdvTaxCalc = True Then
                        CalculateInterest234CForCGGain()

                        'Starts-24Oct2025
                    ElseIf dbl115BBDAIncome > 0 Or dblDiv2021 > 0 Then
                        CalculateInterest234CForCGGain()
                        'End - 24Oct2025

                        '13Jan2024
                    ElseIf Val(dtTaxDetails.Rows(0)("CasualIncome").ToString) > 0 And strAY >= BriteRexMain.strAY2022_23 Then
                        CalculateInterest234CForCGGain()
                    End If
                End If
            End If

            ' Totals are recomputed after the cells are written, so the sheet's summary reflects
            ' the new installment figures.
            CalculateAdvTaxSheetTotal()

        End If

    End Sub

End Class
