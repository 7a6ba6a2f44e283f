' Copies the ITR-4 entry form's values into the report held in ReportToPreview for the first two
' preview pages, passing each value to SetCrText together with a report field name. PreviewPage1
' fills the assessee's name, address, contact details, filing status and residential answers.
' PreviewPage2 fills the audit answers, the audit-section grid and the business-activity rows.
' Both only read control state and write to ReportToPreview, so they can be called in either
' order. A chosen option is shown by putting a ü in the report field for that box, and several
' groups leave every box blank when no listed choice matches.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmITR4
	Inherits System.Windows.Forms.Form
	
	
	Private Sub PreviewPage1()
		
        ' Any error from a step is ignored and execution resumes at the next statement, so one
        ' failing field does not stop the rest of the page from filling.
        On Error Resume Next

        Dim Title As String
		Dim Ret139_91 As Boolean
		
		' Builds the footer name from the three name boxes, adding a space only before a non-empty
		' part; first "" and last "Rao" gives " Rao", which Trim turns into "Rao - A.Y. " plus the
		' year.
		Title = txtFirstName.Text
		If txtMiddleName.Text <> "" Then Title = Title & " " & txtMiddleName.Text
		If txtLastName.Text <> "" Then Title = Title & " " & txtLastName.Text

        '136 Asst Year
        SetCrText(ReportToPreview, "Text1176", txtAY.Text)

        'Signature Page Footer
        SetCrText(ReportToPreview, "txtPageFooter", Trim(Title) & " - A.Y. " & txtAY.Text)

        'Assessee Ino Part A
        SetCrText(ReportToPreview, "txtFirstName", txtFirstName.Text)
        SetCrText(ReportToPreview, "txtMiddleName", txtMiddleName.Text)
        SetCrText(ReportToPreview, "txtLastName", txtLastName.Text)
        SetCrText(ReportToPreview, "mskPAN", txtPAN.Text)
        SetCrText(ReportToPreview, "txtAddress1", txtAddress1.Text)
        SetCrText(ReportToPreview, "txtAddress2", txtAddress2.Text)
        SetCrText(ReportToPreview, "txtAddress3", txtAddress3.Text)
        SetCrText(ReportToPreview, "txtAddress4", txtAddress4.Text)
        SetCrText(ReportToPreview, "cboCountry", txtCity.Text)
        SetCrText(ReportToPreview, "cbostate", cboState.Text)
        SetCrText(ReportToPreview, "mskPIN", cboCountry.Text)
        SetCrText(ReportToPreview, "Text1182", txtPIN.Text)
        SetCrText(ReportToPreview, "mskPhoneNo", txtSTDCode.Text & "-" & txtPhoneNo.Text & " / " & txtMobileNo1.Text)
        SetCrText(ReportToPreview, "mskMobileNo", txtMobileNo2.Text)
        SetCrText(ReportToPreview, "txtEmail", txtEmail1.Text)
        SetCrText(ReportToPreview, "Text952", txtEmail2.Text)

        'Dec - Officer's Name & Designation
        SetCrText(ReportToPreview, "txtOfficerDsignation", txtAssDesignation.Text)

        'Adhar & Passport No
        SetCrText(ReportToPreview, "Text1198", txtAadharNo.Text)        'AadharNo
        SetCrText(ReportToPreview, "Text1156", txtPassport.Text)        'PassportNo

        ' Only index 0 ticks Individual; any other index, including -1 when nothing is selected,
        ' ticks HUF.
        If cboStatus.SelectedIndex = 0 Then
            SetCrText(ReportToPreview, "txtIndividual", "ü")
        Else
            SetCrText(ReportToPreview, "txtHUF", "ü")
        End If

        'DOB
        SetCrText(ReportToPreview, "mskDOB", mskDOB.Text)

        'Sex
        If cboSex.Text = "Male" Then
            SetCrText(ReportToPreview, "txtMale", "ü")
        ElseIf cboSex.Text = "Female" Then
            SetCrText(ReportToPreview, "txtFemale", "ü")
        End If

        'Aadhar Reg
        If cboAadhar.Text = "Y" Then
            SetCrText(ReportToPreview, "Text1188", "ü")
        ElseIf cboAadhar.Text = "N" Then
            SetCrText(ReportToPreview, "Text1189", "ü")
        End If

        'Employer Category
        Select Case cboEmployerCategory.Text
            Case "Government"
                SetCrText(ReportToPreview, "txtGovt", "ü")
            Case "PSU"
                SetCrText(ReportToPreview, "txtPSU", "ü")
            Case "Others"
                SetCrText(ReportToPreview, "txtOthers", "ü")
            Case "NA"
        End Select

        'Filing Status
        Select Case cboReturnCode.Text
            Case "11-On or Before due date-139(1)"
                SetCrText(ReportToPreview, "Text1245", "ü")
                Ret139_91 = True
            Case "12-After due date-139(4)"
                SetCrText(ReportToPreview, "Text1251", "ü")
                Ret139_91 = True
            Case "13-In Response to Notice-u/s 142(1)"
                SetCrText(ReportToPreview, "Text1257", "ü")
                Ret139_91 = False
            Case "14-In Response to Notice-u/s 148"
                SetCrText(ReportToPreview, "Text1258", "ü")
                Ret139_91 = False
            Case "15-In Response to Notice-u/s 153A"
                SetCrText(ReportToPreview, "Text1260", "ü")
                Ret139_91 = False
            Case "16-Response to Notice-u/s 153C r/w153A"
                SetCrText(ReportToPreview, "Text1260", "ü")
                Ret139_91 = False
            Case "17-Revised Return-139(5)"
                SetCrText(ReportToPreview, "Text1252", "ü")
                Ret139_91 = True
            Case "18-Response to Notice-u/s 139(9)"
                SetCrText(ReportToPreview, "Text1256", "ü")
                Ret139_91 = False
            Case "20-u/s 119(2)(b)"
                SetCrText(ReportToPreview, "Text1254", "ü")
                Ret139_91 = False
            Case "19-Modified Return-92CD"
                SetCrText(ReportToPreview, "Text1253", "ü")
                Ret139_91 = False
        End Select

        'Return Receipt No
        SetCrText(ReportToPreview, "txtReceiptNo1", txtReceiptNo.Text)
        SetCrText(ReportToPreview, "mskRetDate", mskRetDate.Text)

        'Notice No
        If Ret139_91 = False Then
            SetCrText(ReportToPreview, "txtReceiptNo1", txtNoticeNo.Text)
            SetCrText(ReportToPreview, "mskRetDate", mskNoticeDate.Text)
            SetCrText(ReportToPreview, "Text653", mskRetDate.Text)
        End If

        'Residential Status
        Select Case cboResStatus.Text
            Case "Resident"
                SetCrText(ReportToPreview, "txtResidentTick", "ü")
            Case "Non-Resident"
                SetCrText(ReportToPreview, "txtNonResidentTick", "ü")
            Case "R-NOR"
                SetCrText(ReportToPreview, "txOrdinarilyResidentTick", "ü")
        End Select

		' Unlike the groups above, these Yes/No questions tick the No box for any value other than
		' "Yes", including an empty selection.
		If cbo94AYes.Text = "Yes" Then
            SetCrText(ReportToPreview, "Text1012", "ü")
		Else
            SetCrText(ReportToPreview, "Text1263", "ü") 'No
		End If

		If cboCivilCode.Text = "Yes" Then
            SetCrText(ReportToPreview, "PortugueseCivilCodeTick", "ü")
		Else
            SetCrText(ReportToPreview, "PortugueseCivilCodeNoTick", "ü")
		End If

		If cboPEIndiaYes.Text = "Yes" Then
            SetCrText(ReportToPreview, "Text410", "ü")
		Else
            SetCrText(ReportToPreview, "Text411", "ü")
		End If


		' The two radio buttons are checked separately, so neither box is ticked when neither
		' button is checked.
		If rdoYes.Checked = True Then
            SetCrText(ReportToPreview, "ChkRetFiledByRepAssesseeYes", "ü")
		End If
		If rdoNo.Checked = True Then
            SetCrText(ReportToPreview, "ChkRetFiledByRepAssesseeNo", "ü")
		End If

        ' Representative details are written whatever the radio answer is, so blank boxes print as
        ' empty fields.
        SetCrText(ReportToPreview, "txtRepName", txtReprName.Text)
        SetCrText(ReportToPreview, "txtRepAddress", txtReprAddress.Text)
        SetCrText(ReportToPreview, "mskRepPAN", mskReprPAN.Text)

	End Sub
	Private Sub PreviewPage2()
		Dim cnt As Integer

		' Errors are skipped here as well, so one failed field does not stop the rest of the page.
		On Error Resume Next

        'Audit Sec 44AA
        If cboSec44AAYesNo.Text = "Yes" Then
            SetCrText(ReportToPreview, "chkSec44AAYesTick", "ü")
        ElseIf cboSec44AAYesNo.Text = "No" Then
            SetCrText(ReportToPreview, "chkSec44AANoTick", "ü")
        End If

        'Audit Sec 44AB
        If cboSec44ABabYesNo.Text = "Yes" Then
            SetCrText(ReportToPreview, "Audit44AByesTick", "ü")
        ElseIf cboSec44ABabYesNo.Text = "No" Then
            SetCrText(ReportToPreview, "Audit44ABNoTick", "ü")
        End If

        If cboAccountant.Text = "Yes" Then
            SetCrText(ReportToPreview, "Text406", "ü")
        ElseIf cboAccountant.Text = "No" Then
            SetCrText(ReportToPreview, "Text407", "ü")
        End If

        ' Reads a fixed three-row, two-column grid; row 0, 1 and 2 each map their column 0 and
        ' column 1 to a fixed pair of report fields.
        SetCrText(ReportToPreview, "Text8", sprAuditSec_Sheet1.Cells(0, 0).Text) 'Sec1
        SetCrText(ReportToPreview, "Text167", sprAuditSec_Sheet1.Cells(0, 1).Text) 'Audited M
        SetCrText(ReportToPreview, "Text173", sprAuditSec_Sheet1.Cells(1, 0).Text) 'Sec9
        SetCrText(ReportToPreview, "Text175", sprAuditSec_Sheet1.Cells(1, 1).Text) 'Audited M
        SetCrText(ReportToPreview, "Text177", sprAuditSec_Sheet1.Cells(2, 0).Text) 'Sec10B
        SetCrText(ReportToPreview, "Text178", sprAuditSec_Sheet1.Cells(2, 1).Text) 'Audited M

        SetCrText(ReportToPreview, "txtDateOfFurnishing", mskFurnishingDate.Text)

        SetCrText(ReportToPreview, "Text571", txtAuditorName.Text)
        SetCrText(ReportToPreview, "Text572", txtAuditorMembershipNo.Text)
        SetCrText(ReportToPreview, "mskDateofAuditReport1", mskDateofAuditReport1.Text)
        SetCrText(ReportToPreview, "Text573", txtAuditorNameProprietorshipFirm.Text)
        SetCrText(ReportToPreview, "Text574", mskAuditorPAN.Text)

        ' Rows are copied only when the grid has fewer than four non-empty rows; with four or
        ' more, none of the business-activity fields is filled.
        If sprBusinessActivity_Sheet1.NonEmptyRowCount < 4 Then
            ' Field suffixes come from cnt + 1; with two non-empty rows, cnt runs 0 to 1 and fills
            ' the fields ending in 1 and 2.
            For cnt = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
                ' A row with a blank code column is skipped but keeps its position, so a blank
                ' first row leaves the fields ending in 1 empty and the next row still goes to 2.
                If sprBusinessActivity_Sheet1.Cells(cnt, 0).Text <> "" Then
                    'Business Activity
                    SetCrText(ReportToPreview, "txtBusinessActivityCode" & (cnt + 1).ToString, sprBusinessActivity_Sheet1.Cells(cnt, 0).Text)
                    SetCrText(ReportToPreview, "txtTradeName" & (cnt + 1).ToString, sprBusinessActivity_Sheet1.Cells(cnt, 1).Text)
                    SetCrText(ReportToPreview, "txtDescription" & (cnt + 1).ToString, sprBusinessActivity_Sheet1.Cells(cnt, 2).Text)
                End If
            Next
        End If

    End Sub
End Class
