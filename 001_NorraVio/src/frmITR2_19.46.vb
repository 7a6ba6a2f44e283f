' Print preview for the return form's grid sheets. It builds a heading from the assessee name,
' assessment year and the focused control's Tag, then picks the sheet by its Name. Sheets with a
' matching total textbox add a footer total and print only when that total is positive. List-style
' sheets print only when they hold data rows. PrintSpreadSheet receives the sheet, the heading and
' the optional total string.
Option Strict Off
Option Explicit On
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its Text supplies the assessee name in every printed heading.
    ''' </summary>
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox

#Region "Print"
	''' <summary>
	''' Preview depends on activeSpread having been set by an earlier click on a sheet. Any sheet
	''' name not listed below falls through the Select with nothing printed.
	''' </summary>
	Private Sub mnuPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreview.Click
		' Never assigned in the row-count branches, so those call PrintSpreadSheet with Nothing as
		' the total.
		Dim strTotalVal As String
		' With no sheet chosen, the user is told to click a sheet first and nothing is printed.
		If activeSpread Is Nothing Then
			MessageBox.Show("Click on sheet after that Click here.")
		Else
			' "/n" pairs separate the heading lines. ActiveControl.Tag is appended as a section
			' caption, so the focused control's Tag decides that text.
			Dim strHeading As String = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-3 " + "/n /n" + ActiveControl.Tag + "/n"
			' Matching is on the control's Name string, so renaming a grid silently disables its
			' preview.
			Select Case activeSpread.Name
				Case "sprSalary"
					' Unlike the other total-bearing cases, the Salary sheet is printed even when
					' the total is zero or blank; the test only decides whether a footer total is
					' attached.
					If Val(txtSalaryIncome.Text) > 0 Then
						' Leading format codes carry the value 9 and are followed by the Total
						' label. For example, txtSalaryIncome "45000" produces a footer ending
						' "Total: 45000".
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal: " & txtSalaryIncome.Text
					End If
					PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
				Case "sprHouseProperty"
					' Val reads leading digits only, so "" or "0" gives 0 and skips printing
					' entirely. "1,200" reads as 1 and still prints, showing the full text.
					If Val(txtHousePropIncome.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal: " & txtHousePropIncome.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprCGDeduct"
					If Val(txtTotalDeductClaim.Text) > 0 Then
						' Unlike the Salary and House Property footers, this and later footers
						' have no space after "Total:".
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtTotalDeductClaim.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprOSOther"
					If Val(txtOtherGrossIncome.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtOtherGrossIncome.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprDTAA"
					If Val(txtDTAA.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtDTAA.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprDeduction"
					If Val(txtTotalDeduction.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtTotalDeduction.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "spr80GA"
					If Val(txtELgAmtDonationA.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtELgAmtDonationA.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "spr80GB"
					If Val(txtELgAmtDonationB.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtELgAmtDonationB.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "spr80GC"
					If Val(txtELgAmtDonationC.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtELgAmtDonationC.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "spr80GD"
					If Val(txtELgAmtDonationD.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtELgAmtDonationD.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprIncChargebleIT3"
					If Val(txtSITAXTotal.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtSITAXTotal.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprAdvanceTax"
					If Val(txtTotalAdvanceTax.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtTotalAdvanceTax.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprTDS16"
					If Val(txtTotalTDS16.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtTotalTDS16.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprTDS16A"
					If Val(txtTDS16A.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtTDS16A.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprTDS26QB"
					If Val(txtSellerTDS.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtSellerTDS.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If

				' This is the last case that is gated on a summary textbox; from here on, cases
				' are gated on sheet content.
				Case "sprITR2SchdTR"
					If Val(txtTotTaxOnFSI.Text) > 0 Then
						strTotalVal = "/fz""" & CStr(9) & """/fb1" & "/rTotal:" & txtTotTaxOnFSI.Text
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				' Sheets without a summary textbox are checked by NonEmptyRowCount instead. An
				' empty sheet is skipped with no message.
				Case "sprSchBA"
					If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprMinorIncome"
					If sprMinorIncome_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprITR2SchdFSI"
					If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprITR2SchFAC"
					If sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprITR2SchFAD"
					If sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprITR2SchFAE"
					If sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprITR2SchFAF"
					If sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprITR2SchFAG"
					If sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprSchITR2FAA"
					If sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprITR2SchFAB"
					If sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				' Like the other row-count cases, this tests a named sheet object rather than
				' activeSpread, so the two must refer to the same grid.
				Case "sprITR2CoOwnerProp"
					If sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprTenantDetails"
					If sprTenantDetails_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprSTCG1"
					If sprSTCG1_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprSTCG2"
					If sprSTCG2_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				Case "sprDeduct7"
					If sprDeduct7_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
				' As the final case, this shows the pattern to copy when adding a sheet: a Case on
				' its Name plus a total or row-count guard.
				Case "sprDeduct8"
					If sprDeduct8_Sheet1.NonEmptyRowCount > 0 Then
						PrintSpreadSheet(activeSpread, strHeading, strTotalVal)
					End If
			End Select
		End If
	End Sub
#End Region


End Class
