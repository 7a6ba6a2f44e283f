' When a combo in the deduction grid closes, this code checks the chosen section against the
' assessee's status, residential status and assessment year, then sets the row's cell types for
' that section. Column 0 holds text of the form "section - description". The part before the
' hyphen picks the cell layout, and the part after it fills column 1. A close-up in column 4, and
' any cell edit, only recalculates through CalTotalDeduction. It reads the shared values strAY,
' strAssesseeStatus, strResStatus and blnNewTaxRegime, and any runtime error is logged and
' reported through ClsError.
Option Strict Off
Option Explicit On

Imports BriteRex.API21

Partial Public Class frmDeduction
	Inherits System.Windows.Forms.Form

	Private Sub sprDeduction_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduction.ComboCloseUp
		Dim varSection As Object
		On Error GoTo ErrHandler
		' Column 4 holds the extra-info controls, so closing it skips all section handling and
		' recalculates the row from the amount column, column 2.
		If e.Column = 4 Then
			Call CalTotalDeduction(e.Row, 2)
			SendKeys.Send("{Tab}")
			Exit Sub
		End If

		Dim objButtonInfo As New FarPoint.Win.Spread.CellType.ButtonCellType
		Dim objNumberCell As New FarPoint.Win.Spread.CellType.NumberCellType
		Dim objCheckbox As New FarPoint.Win.Spread.CellType.CheckBoxCellType
		Dim objText As New FarPoint.Win.Spread.CellType.TextCellType
		' Split breaks on every hyphen, so column 1 gets only the text between the first and
		' second hyphen. Text with no hyphen at all makes varStr(1) out of range and falls into
		' ErrHandler.
		If Not sprDeduction_Sheet1.Cells(e.Row, 0).Text = "" Then
			Dim varStr() As String
			varStr = sprDeduction_Sheet1.Cells(e.Row, 0).Text.Split("-")
			varSection = Trim(varStr(0))
			sprDeduction_Sheet1.Cells(e.Row, 1).Text = Trim(varStr(1))
		End If
		Dim objText1 As New FarPoint.Win.Spread.CellType.TextCellType
		sprDeduction_Sheet1.Cells(e.Row, 1).CellType = objText1
		' Assessment years are "YYYY-YY" strings, so plain string order works: "2022-23" >=
		' "2021-22" is True. If ChapVIADeduction returns True, the handler stops here, skipping
		' both the section checks and the tabs.
		If strAY >= "2021-22" And blnNewTaxRegime Then
			Dim objNewRegime As New clsNewRegimeInc
			If objNewRegime.ChapVIADeduction(sprDeduction_Sheet1) Then Exit Sub
		End If
		' The match is against the full caption, so these strings must equal the combo list items
		' exactly. Arms with no body accept the section with no check.
		Select Case sprDeduction_Sheet1.Cells(e.Row, 0).Text
			Case "80CCE - Investments and Deposits"
				If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
				Else
					Call ShowMessage("Deduction u/s 80CCE is allowed to Individual and HUF only")
					' ClearRange(row, 0, 1, 3, True) clears one row across columns 0 to 2, which
					' are section, description and amount.
					sprDeduction_Sheet1.ClearRange(e.Row, 0, 1, 3, True)
				End If

			Case "80CCD(2) - Employer Contribution to New Pension Scheme"
				If strAssesseeStatus <> "Individual" Then
					Call ShowMessage("Deduction u/s 80CCD(2) is allowed to Individual only")
					sprDeduction_Sheet1.Cells(e.Row, 1).Text = ""
					sprDeduction_Sheet1.ClearRange(e.Row, 0, 1, 3, True)
				End If

			Case "80CCD1B - Contribution to NPS by Individual"
				' The row is rejected only when both parts hold: a non-Individual and AY 2015-16.
				If strAssesseeStatus <> "Individual" And strAY = "2015-16" Then
					Call ShowMessage("Contribution to NPS by individual u/s 80CCD1B Applicable from A.Y. 2016-17.")
					sprDeduction_Sheet1.Cells(e.Row, 1).Text = ""
					sprDeduction_Sheet1.ClearRange(e.Row, 0, 1, 3, True)
				End If

			Case "80D - Mediclaim Insurance Premium"

			Case "80DD - Maintenance & Treatment of Handicapped Dependent"

			Case "80DDB - Medical Treatment of Specified Disease"

			Case "80E - Interest on Loan taken for Higher Education"

			Case "80EE - Deduction in respect of interest on loan taken for residential properties"

			Case "80EEA - Deduction in respect of interest on loan taken for affordable house property"
				If strAY >= "2020-21" And strAssesseeStatus <> "Individual" Then
					Call ShowMessage("Deduction applicable from AY 2020-21 and Individuals only.")
					sprDeduction_Sheet1.Cells(e.Row, 1).Text = ""
					sprDeduction_Sheet1.ClearRange(e.Row, 0, 1, 3, True)
				End If

			Case "80EEB - Deduction in respect of interest on loan taken for purchase of electric vehicle"
				If strAY >= "2020-21" And strAssesseeStatus <> "Individual" Then
					Call ShowMessage("Deduction applicable from AY 2020-21 and Individuals only.")
					sprDeduction_Sheet1.Cells(e.Row, 1).Text = ""
					sprDeduction_Sheet1.ClearRange(e.Row, 0, 1, 3, True)
				End If

			Case "80G - Donations to Certain Funds, Charitable Institutions"

			Case "80GG - Rent Paid for Residential Accomodtion"

			Case "80GGA - Donations for Scientific Research or Rural Development"
				' "= 0 = False" is True when the cell in row 2, column 1 of the current-losses
				' grid is non-zero. This only warns and keeps the row.
				If Val(sprCurrLosses_Sheet1.Cells(2, 1).Value) = 0 = False Or Val(sprCurrLosses_Sheet1.Cells(2, 1).Value) = 0 = False Then Call ShowMessage("This deduction is allowed to all assessees except those who have income (or loss) from business and profession.")

			Case "80U - Permanent Physical Disability"

			Case "80IA - Profits from industrial undertakings engaged in Infrastructure development, etc"

			Case "80IAB- Deduction in respect of profit and gains by an undertaking or enterprise engaged in development of Special  Economic Zone"
			Case "80IAC - Special provision in respect of specified business"

			Case "80IB - Profits from industrial undertakings other than Infrastructure development"

			Case "80IC - Deduction in respect of certain undertakings in Himachal Pradesh, Sikkim, Uttaranchal and North-Eastern States"

			Case "80ID - Deduction in respect of profit and gains from business of hotels/convention centres in NCR area"

			Case "80QQB - Royalty income of aurthors of books other than text books"
				If strAssesseeStatus <> "Individual" Or strResStatus <> "Resident" Then
					Call ShowMessage("80QQB - Deduction is available only to Individual who is Resident.")
					sprDeduction_Sheet1.Cells(e.Row, 1).Text = ""
					sprDeduction_Sheet1.ClearRange(e.Row, 0, 1, 3, True)
				End If

			Case "80RRB - Royalty on patents"

			Case "80R - Remuneration to professors, teachers, etc. from foreign sources"

			Case "80RR - Professional income from foreign sources"

			Case "80RRA - Remuneration from foreign employers"

			Case "80P - Deduction in Respect of Income of Co-Operative Society"
				If strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
				Else
					Call ShowMessage("Deduction u/s 80P is allowed only for  Co-Operative Society")
					sprDeduction_Sheet1.ClearRange(e.Row, 0, 1, 3, True)
				End If

			Case "80PA - Deduction in respect of certain income of producer companies"
			Case "80CCF - Infrastructure Bonds"
				' Only the first four characters are compared: "2014-15" gives "2014", which is
				' greater than "2013", so the row is cleared, while "2013-14" is kept.
				If strAY.Substring(0, 4) > "2013" Then
					MessageBox.Show("Deduction u/s 80CCF is not available from AY 2013-14")
					sprDeduction_Sheet1.ClearRange(e.Row, 0, 1, 3, True)
				End If

			Case "80CCG - Investment made under any equity saving scheme"
				If strAY >= "2018-19" Then
					Call ShowMessage("Deduction not applicable from AY 2018-19.")
					sprDeduction_Sheet1.Cells(e.Row, 1).Text = ""
					sprDeduction_Sheet1.ClearRange(e.Row, 0, 1, 3, True)
				End If

			Case "80TTA - Interest on deposites in Saving account."
			Case "80TTB - Interest on deposites in case of senior citizen"
			Case "80JJA - Deduction in Respect of Profit and Gain from Business of collecting and Processing of bio-degradable waste"
			Case "80GGB - Deduction in respect of contributions given to political parties by companies."
				' The row is cleared if the PAN status box is blank or the assessee status does
				' not end in "Company".
				If frmAssesseeIndex.txtPANStatus.Text = String.Empty Or strAssesseeStatus.EndsWith("Company") = False Then
					MessageBox.Show("Deduction u/s 80GGB is allowed to companies only.")
					sprDeduction_Sheet1.ClearRange(e.Row, 0, 1, 3, True)
				End If

			Case "80GGC - Deduction in respect of contributions given to political parties by any Person."
			Case "80JJAA - Deduction for additional wages"
			Case "80IBA -Deductions in respect of profits and gains from Housing projects"
		End Select

		' varSection was set before the checks above, so a row they cleared still gets its
		' section's cell types. When column 0 was empty, varSection is Nothing, which matches no
		' listed code and falls to Case Else.
		Select Case varSection
			Case "80IA", "80IB", "80IC", "80CCE", "80G", "80GGA", "80M"
				objButtonInfo.Text = "Details"
				sprDeduction_Sheet1.Cells(e.Row, 2).CellType = objButtonInfo
			Case "80D"
				' 80D has three layouts by year: from 2018-19 on, a Details button; exactly
				' 2017-18, a combo from OtherInfoCombo; any earlier year, a senior-citizen
				' checkbox in column 4.
				If Not strAY < "2018-19" Then
					objButtonInfo.Text = "Details"
					sprDeduction_Sheet1.Cells(e.Row, 2).CellType = objButtonInfo
				ElseIf strAY = "2017-18" Then
					Call OtherInfoCombo("80D", e.Row)
				Else
					objCheckbox.Caption = "on health of Senior Citizen"
					sprDeduction_Sheet1.Cells(e.Row, 4).CellType = objCheckbox
				End If
			Case "80DDB"
				Call OtherInfoCombo("80DDB", e.Row)
			Case "80CCD(2)"
				' Before AY 2020-21, 80CCD(2) keeps whatever cell types the row already has.
				If Not strAY < "2020-21" Then
					objCheckbox.Caption = "Employer is Central/State Govt."
					sprDeduction_Sheet1.Cells(e.Row, 4).CellType = objCheckbox
				End If
			Case "80DD", "80U"
				objCheckbox.Caption = "Person with severe disability"
				sprDeduction_Sheet1.Cells(e.Row, 4).CellType = objCheckbox
			Case "80P"
				Call OtherInfoCombo("80P", e.Row)
			Case Else
				' Any other section gets a whole-number amount cell limited to ±999,999,999,999
				' with separators. Column 4 is reset to empty text so that a checkbox or combo
				' left by an earlier section does not remain.
				objNumberCell.MaximumValue = "999999999999"
				objNumberCell.MinimumValue = "-999999999999"
				objNumberCell.DecimalPlaces = 0
				objNumberCell.ShowSeparator = True
				sprDeduction_Sheet1.Cells(e.Row, 2).CellType = objNumberCell
				sprDeduction_Sheet1.Cells(e.Row, 4).CellType = objText
				sprDeduction_Sheet1.Cells(e.Row, 4).Text = ""
		End Select
		' Focus moves two cells on from the combo; the early exits above send at most one tab.
		SendKeys.Send("{Tab}")
		SendKeys.Send("{Tab}")
ExitHandler:
		Exit Sub
ErrHandler:
		' The handler name is logged before the errors are reported. Resume ExitHandler then
		' leaves without sending the tabs.
		Call ClsError.LogError("frmDeduction - sprDeduction_ComboCloseUp")
		Call ClsError.ReportErrors()
		Resume ExitHandler
	End Sub

	Private Sub sprDeduction_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
		' Every edit recalculates using the cell's real row and column, while a column 4 close-up
		' above always passes column 2.
		Call CalTotalDeduction(e.Row, e.Column)
	End Sub

End Class
