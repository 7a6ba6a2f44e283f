' Recalculates one row of the deduction grid and then the form's totals. The deductible amount
' (column 3) is derived from the claimed amount (column 2) and the row's qualifier (column 4),
' using caps chosen by the section code in column 0 and by BriteRexMain.strAY. Under the new tax
' regime from 2021-22, clsNewRegimeInc.ChapVIADeduction gets the grid first, and a True result
' ends the routine before any totals change. Otherwise every row's column 3 is summed into
' txtDeductibleAmtTotal, and a few named sections are also summed into txtNewTaxRegime. Any
' runtime error goes to PROC_ERR, and steps already written to the grid stay applied.
Partial Public Class frmDeduction
	Inherits System.Windows.Forms.Form
#Region "Common Code for form Load "
	''' <summary>
	''' intRow is the edited grid row and intCol the edited column; only column 2 or 4 edits
	''' recompute the row, but the totals below are rebuilt for any column.
	''' </summary>
	Private Sub CalTotalDeduction(ByVal intRow As Short, ByVal intCol As Short)
		'This function is used to total entire deduction amount in deduction sheet
		On Error GoTo PROC_ERR
		
		Dim dblMaxLimit As Double
		Dim dblMaxRent As Double
		Dim intRowNo As Integer
		Dim intSecRow As Short
		Dim dblTemp As Double
		
		Dim strSection As String = ""
		' The section code is the trimmed text before the first "-" in column 0, so "80D -
		' Medical" gives "80D"; a non-blank cell with no "-" makes Substring raise an error, which
		' goes to PROC_ERR.
		If sprDeduction_Sheet1.Cells(intRow, 0).Text <> "" Then
			strSection = sprDeduction_Sheet1.Cells(intRow, 0).Text.Substring(0, sprDeduction_Sheet1.Cells(intRow, 0).Text.IndexOf("-")).Trim
		End If
		' Years are compared as strings; the fixed "YYYY-YY" form makes string order match year
		' order, so "2020-21" >= "2021-22" is False.
		If BriteRexMain.strAY >= "2021-22" And BriteRexMain.blnNewTaxRegime = True Then
			Dim obj = New clsNewRegimeInc
			If obj.ChapVIADeduction(sprDeduction_Sheet1) Then
				Exit Sub
			End If
		End If
		
		' Edits to other columns skip straight to the totals, leaving column 3 of this row as it
		' was.
		If intCol = 2 Or intCol = 4 Then
			
			Select Case strSection
				Case "80D", "80DD", "80U", "80CCD1B"
					' First pass picks caps by year: dblMaxLimit is the higher cap, and dblMaxRent
					' the one used when column 4 is not "True" outside the 80D rule below.
					Select Case BriteRexMain.strAY
						Case "2019-20", "2020-21"
							dblMaxLimit = 50000
						Case "2018-19"
						Case "2017-18"
							' For 2017-18, column 4 holds a coverage description instead of a
							' True/False flag, and only dblMaxLimit is set from it.
							Select Case sprDeduction_Sheet1.Cells(intRow, 4).Text
								Case "Self (Senior citizen) and Family"
									dblMaxLimit = 30000
								Case "Parents"
									dblMaxLimit = 25000
								Case "Parents (Senior citizen)"
									dblMaxLimit = 30000
								Case "Self and Family including Parents"
									dblMaxLimit = 50000
								Case "Self and Family including Senior Citizen Parents"
									dblMaxLimit = 55000
								Case "Self (Senior Citizen) and Family including Senior Citizen Parents"
									dblMaxLimit = 60000
								Case Else
									dblMaxLimit = 25000
							End Select
						Case "2016-17"
							dblMaxLimit = 30000
							dblMaxRent = 25000
						Case Else
							dblMaxLimit = 20000
							dblMaxRent = 15000
					End Select
					
					' Second pass overrides the year caps for these three sections; 80DD and 80U
					' rise to 125000/75000 from 2016-17, and 80CCD1B is 50000 either way.
					Select Case strSection
						Case "80DD"
							If BriteRexMain.strAY >= "2016-17" Then
								dblMaxLimit = 125000
								dblMaxRent = 75000
							Else
								dblMaxLimit = 100000
								dblMaxRent = 50000
							End If
						Case "80U"
							If BriteRexMain.strAY >= "2016-17" Then
								dblMaxLimit = 125000
								dblMaxRent = 75000
							Else
								dblMaxLimit = 100000
								dblMaxRent = 50000
							End If
						Case "80CCD1B"
							dblMaxLimit = 50000
							dblMaxRent = 50000
					End Select
					
					' For 80D from 2017-18 only dblMaxLimit applies, e.g. AY 2019-20 claim 60000
					' gives 50000; otherwise column 4 "True" selects dblMaxLimit and anything else
					' dblMaxRent, e.g. AY 2016-17 claim 28000 without the flag gives 25000.
					If BriteRexMain.strAY >= "2017-18" And strSection = "80D" Then
						If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > dblMaxLimit Then
							sprDeduction_Sheet1.Cells(intRow, 3).Value = dblMaxLimit
						Else
							sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
						End If
					Else
						If sprDeduction_Sheet1.Cells(intRow, 4).Text = "True" Then
							If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > dblMaxLimit Then 'In case of sr. citizens rupees fifty thousand (Rs. 50,000/-)
								sprDeduction_Sheet1.Cells(intRow, 3).Value = dblMaxLimit
							Else
								sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
							End If
						Else
							If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > dblMaxRent Then
								sprDeduction_Sheet1.Cells(intRow, 3).Value = dblMaxRent
							Else
								sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
							End If
						End If
					End If
					
				Case "80CCD(2)" 'Employer contribution to NPS
					
					' When the salary head is flagged, the salary base is refreshed into column
					' 2's Tag, which then stays on the cell for later calls.
					If Val(BriteRexMain.dtIncomeHead.Rows(0).Item("Sal").ToString) = 1 Then
						
						' If SalMain has rows for this assessee and year, the base is Basic plus
						' Dearness Allowance from SalBasicAllowances.
						StrSql = "select count(*) from SalMain where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "'"
						If Val(GetSqlvalue(StrSql).ToString) > 0 Then
							StrSql = "select sum(salTotal) from SalBasicAllowances where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "' and (SalDetails='Basic*' or salDetails='Dearness Allowance')"
							sprDeduction_Sheet1.Cells(intRow, 2).Tag = Val(GetSqlvalue(StrSql).ToString)
						Else
							' Without SalMain rows, the base comes from Sal_17desc from 2019-20,
							' and from the SalaryForm16 salary total in earlier years.
							If BriteRexMain.strAY >= "2019-20" Then
								StrSql = "select sum(AllowAmount) from Sal_17desc where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "' and AllowDesc in ('Basic Salary','Dearness Allowance')"
							Else
								StrSql = "select sum(convert(Float, SalaryIncome)) from SalaryForm16 where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "'"
							End If
							sprDeduction_Sheet1.Cells(intRow, 2).Tag = Val(GetSqlvalue(StrSql).ToString)
						End If
					End If
					
					' The cap is 14% of the Tag base from 2020-21 when column 4 is True, else 10%;
					' base 500000 with claim 80000 gives 70000 or 50000 respectively.
					If BriteRexMain.strAY >= "2020-21" And sprDeduction_Sheet1.Cells(intRow, 4).Value = True Then
						If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) >= Val(sprDeduction_Sheet1.Cells(intRow, 2).Tag) * 0.14 Then
							sprDeduction_Sheet1.Cells(intRow, 3).Text = Math.Round(Val(sprDeduction_Sheet1.Cells(intRow, 2).Tag) * 0.14)
						Else
							sprDeduction_Sheet1.Cells(intRow, 3).Text = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
						End If
					Else
						
						If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) >= Val(sprDeduction_Sheet1.Cells(intRow, 2).Tag) * 0.1 Then
							sprDeduction_Sheet1.Cells(intRow, 3).Text = Math.Round(Val(sprDeduction_Sheet1.Cells(intRow, 2).Tag) * 0.1)
						Else
							sprDeduction_Sheet1.Cells(intRow, 3).Text = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
						End If
					End If
					
				' 80DDB caps depend on year and column 4: 2019-20 and 2020-21 allow 100000 for
				' senior citizens and 40000 otherwise. Years 2016-17 to 2018-19 allow 80000 for
				' super senior, 60000 for senior and 40000 otherwise.
				Case "80DDB" 'Expenditure on account of medical treatment
					Select Case BriteRexMain.strAY
						Case "2019-20", "2020-21"
							Select Case sprDeduction_Sheet1.Cells(intRow, 4).Text
								Case "Senior Citizen - Self or dependent"
									If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 100000 Then
										sprDeduction_Sheet1.Cells(intRow, 3).Value = 100000
									Else
										sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
									End If
								Case Else
									If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 40000 Then
										sprDeduction_Sheet1.Cells(intRow, 3).Value = 40000
									Else
										sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
									End If
							End Select
						Case "2016-17", "2017-18", "2018-19"
							Select Case sprDeduction_Sheet1.Cells(intRow, 4).Text
								Case "Super Senior Citizen - Self or dependent"
									If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 80000 Then
										sprDeduction_Sheet1.Cells(intRow, 3).Value = 80000
									Else
										sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
									End If
								Case "Senior Citizen - Self or dependent"
									If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 60000 Then
										sprDeduction_Sheet1.Cells(intRow, 3).Value = 60000
									Else
										sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
									End If
								Case Else
									If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 40000 Then
										sprDeduction_Sheet1.Cells(intRow, 3).Value = 40000
									Else
										sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
									End If
							End Select
						Case Else
							' Before 2016-17, a blank qualifier or "Self or dependent" caps at
							' 40000, and any other text at 60000.
							If sprDeduction_Sheet1.Cells(intRow, 4).Text = "" Or sprDeduction_Sheet1.Cells(intRow, 4).Text = "Self or dependent" Then
								If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 40000 Then
									sprDeduction_Sheet1.Cells(intRow, 3).Value = 40000
								Else
									sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
								End If
							Else
								If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 60000 Then
									sprDeduction_Sheet1.Cells(intRow, 3).Value = 60000
								Else
									sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
								End If
							End If
					End Select
				Case "80EE" 'interest on loan borrowed for house
					' 80EE is capped at 50000 from 2017-18 and 100000 before.
					If BriteRexMain.strAY >= "2017-18" Then
						If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 50000 Then
							sprDeduction_Sheet1.Cells(intRow, 3).Value = 50000
						Else
							sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
						End If
					Else
						If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 1.0E+05 Then
							sprDeduction_Sheet1.Cells(intRow, 3).Value = 100000D
						Else
							sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
						End If
					End If
				Case "80EEA", "80EEB"
					' Same 150000 cap in every year for both sections.
					If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 150000 Then
						sprDeduction_Sheet1.Cells(intRow, 3).Value = 150000
					Else
						sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
					End If
				Case "80GG" 'Rent paid
					If BriteRexMain.strAY >= "2017-18" Then
						' Column 3 is first lowered to the claim if it exceeds it.
						If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) < Val(sprDeduction_Sheet1.Cells(intRow, 3).Value) Then
							sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
						End If
						
						' Sums column 3 of every non-80GG row, blank rows included, as the other
						' deductions subtracted from income.
						For intSecRow = 0 To (sprDeduction_Sheet1.NonEmptyRowCount - 1)
							Dim strtempSection As String = ""
							If sprDeduction_Sheet1.Cells(intSecRow, 0).Text <> "" Then
								strtempSection = sprDeduction_Sheet1.Cells(intSecRow, 0).Text.Substring(0, sprDeduction_Sheet1.Cells(intSecRow, 0).Text.IndexOf("-")).Trim
							End If
							If strtempSection <> "80GG" Then dblTemp += Val(sprDeduction_Sheet1.Cells(intSecRow, 3).Value)
						Next
						
						' Adjusted total income is fixed cells from the current-loss and
						' previous-loss set-off grids less the other deductions.
						Dim dblTotalIncome As Double = Val(sprCurrLosses_Sheet1.Cells(0, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(0, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(1, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(2, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(5, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(8, 5).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(9, 5).Value)
						dblTotalIncome = dblTotalIncome - dblTemp
						
						Dim dblExcessRent As Double
						
						' Excess rent uses income before negative income is clamped to zero.
						' Example: income 400000 with rent 100000 gives 100000 - 40000 = 60000.
						If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > dblTotalIncome * 0.1 Then
							dblExcessRent = Math.Round(Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) - (dblTotalIncome * 0.1))
						Else
							dblExcessRent = 0
						End If
						
						If dblTotalIncome < 0 Then dblTotalIncome = 0
						
						' Continuing the example, a quarter of 400000 is 100000, capped to 60000,
						' then held to the 60000 excess, so a 100000 claim yields 60000. Income
						' 200000 with rent 50000 yields min(60000, 30000, 50000) = 30000.
						Dim dblQuarter As Double = Math.Round(dblTotalIncome / 4)
						Dim strDD As String = "a. 60000 (being 5000*12),b." & dblExcessRent.ToString & " (the access of actual rent paid over 10% of Adjusted Total Income (" & dblTotalIncome.ToString & "), c. 25% of Adjusted Total Income " & dblTotalIncome.ToString & " is " & dblQuarter.ToString & ""
						If dblQuarter > 60000 Then dblQuarter = 60000
						If dblExcessRent < dblQuarter Then dblQuarter = dblExcessRent
						
						If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > dblQuarter Then
							sprDeduction_Sheet1.Cells(intRow, 3).Value = dblQuarter
						Else
							sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
						End If
						' Column 4 is overwritten with the three-way working and the chosen
						' amount.
						sprDeduction_Sheet1.Cells(intRow, 4).Text = strDD & " .Least of all (a.b,c) " & Val(sprDeduction_Sheet1.Cells(intRow, 3).Value).ToString
						strDD = vbNullString
					Else 'For Previos years
						' Before 2017-18, 80GG is a flat cap of 24000.
						If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) > 24000 Then
							sprDeduction_Sheet1.Cells(intRow, 3).Value = 24000
						Else
							sprDeduction_Sheet1.Cells(intRow, 3).Value = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
						End If
					End If
					
					
				Case "80QQB"
					' 80QQB caps at 300000, written through Text rather than Value.
					If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) >= 300000 Then
						sprDeduction_Sheet1.Cells(intRow, 3).Text = 300000
					Else
						sprDeduction_Sheet1.Cells(intRow, 3).Text = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
					End If
					
				Case "80CCG"
					' 80CCG allows half the claim, at most 25000; 70000 gives 25000, 30000 gives
					' 15000.
					sprDeduction_Sheet1.Cells(intRow, 3).Value = Math.Round(IIf(Val(sprDeduction_Sheet1.Cells(intRow, 2).Value / 2) > 25000, 25000, Val(sprDeduction_Sheet1.Cells(intRow, 2).Value / 2)))
				Case "80GGA"
					' 80GGA only warns when row 2, column 1 of the current-loss grid is non-zero;
					' column 3 is left unchanged.
					If Val(sprCurrLosses_Sheet1.Cells(2, 1).Value) <> 0 Or Val(sprCurrLosses_Sheet1.Cells(2, 1).Value) <> 0 Then
						ShowMessage("This deduction is allowed to all assessees except those who have income (or loss) from business and profession.")
					End If
				Case "80P" 'Income derived by certain Coop Society
					
					' The column 4 prefix chooses a 100000 or 50000 cap; any other qualifier
					' leaves column 3 unchanged.
					If sprDeduction_Sheet1.Cells(intRow, 4).Text.StartsWith("Sec.80P(2)(c)(i)Consumer Cooperative Society ") Then
						If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) >= 100000 Then
							sprDeduction_Sheet1.Cells(intRow, 3).Text = 100000
						Else
							sprDeduction_Sheet1.Cells(intRow, 3).Text = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
						End If
					ElseIf sprDeduction_Sheet1.Cells(intRow, 4).Text.StartsWith("Sec.80P(2)(c)(ii)Other") Then
						If Val(sprDeduction_Sheet1.Cells(intRow, 2).Value) >= 50000 Then
							sprDeduction_Sheet1.Cells(intRow, 3).Text = 50000
						Else
							sprDeduction_Sheet1.Cells(intRow, 3).Text = Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
						End If
					End If
				Case Else
					' Sections with no rule take the claimed amount as fully deductible.
					sprDeduction_Sheet1.Cells(intRow, 3).Value = sprDeduction_Sheet1.Cells(intRow, 2).Value
			End Select
		End If
		' Both totals are rebuilt from zero over NonEmptyRowCount rows, so rows past the last
		' non-empty one are not counted.
		txtDeductibleAmtTotal.Text = 0
		txtNewTaxRegime.Text = 0
		For intRowNo = 0 To (sprDeduction_Sheet1.NonEmptyRowCount - 1)
			txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(intRowNo, 3).Value)
			' From 2021-22 these three sections, matched on their exact column 0 text, are also
			' summed as deductions kept under the new regime.
			If BriteRexMain.strAY >= "2021-22" And (sprDeduction_Sheet1.Cells(intRowNo, 0).Text = "80CCD(2) - Employer Contribution to New Pension Scheme" _
				Or sprDeduction_Sheet1.Cells(intRowNo, 0).Text = "80LA(1A) - Certain Income Of International Financial Services Centre" Or sprDeduction_Sheet1.Cells(intRowNo, 0).Text = "80JJAA - Deduction for additional wages") Then
				txtNewTaxRegime.Text = Val(txtNewTaxRegime.Text) + Val(sprDeduction_Sheet1.Cells(intRowNo, 3).Value)
			End If
		Next
PROC_EXIT:
		Exit Sub
		
PROC_ERR:
		' The routine name is logged, the error reported, and control resumes at PROC_EXIT, so
		' totals may be stale after an error.
		Dim ErrorDescription As String = "frmDeduction - CalTotalDeduction()"
		LogError(ErrorDescription)
		ReportErrors()
		Resume PROC_EXIT
	End Sub
	
#End Region
End Class
