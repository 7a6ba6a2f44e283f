' Fills the Crystal Reports document held in ReportToPreview with the general-information entries
' on this form, one named report text field at a time through SetCrText. Plain text boxes and
' masked fields are copied as they are. Combo boxes, radio buttons and the audit-section grid are
' turned into the marker string "ü", written into whichever field of a Yes/No or multi-choice
' group matches the selection. Choices that match nothing leave their fields untouched.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub PreviewGeneralInfo()
        'On flag values
        On Error Resume Next
        ' Starts as False and keeps that value when the return code text below matches none of the
        ' listed cases.
        Dim flgSmallCase As Boolean
        SetCrText(ReportToPreview, "txtName", txtAssesseeName.Text)
        SetCrText(ReportToPreview, "txtOldCompanyName", txtOldCompanyName.Text)
        SetCrText(ReportToPreview, "mskDateOfIncorporation", mskDOB.Text)
        ' Only indexes 0 and 1 are mapped; any other index, such as -1 when nothing is selected,
        ' writes nothing to txtStatus.
        If cboStatus.SelectedIndex = 0 Then
            SetCrText(ReportToPreview, "txtStatus", "6") 'Company
        ElseIf cboStatus.SelectedIndex = 1 Then
            SetCrText(ReportToPreview, "txtStatus", "7") 'Firm
        End If
        ' The same pattern applies to the other two-way combos below: index 0 marks the first
        ' field, index 1 the second, and no selection marks neither.
        If cboCompanyType.SelectedIndex = 0 Then
            SetCrText(ReportToPreview, "chkDomestic", "ü")
        ElseIf cboCompanyType.SelectedIndex = 1 Then
            SetCrText(ReportToPreview, "chkForeign", "ü")
        End If
        SetCrText(ReportToPreview, "txtCIN", txtCIN.Text)
        SetCrText(ReportToPreview, "mskPAN", txtPAN.Text)
        SetCrText(ReportToPreview, "txtAddress1", txtAddress1.Text)
        SetCrText(ReportToPreview, "txtAddress2", txtAddress2.Text)
        SetCrText(ReportToPreview, "txtAddress3", txtAddress3.Text)
        SetCrText(ReportToPreview, "txtAddress4", txtAddress4.Text)
        SetCrText(ReportToPreview, "txtCity", txtCity.Text)
        SetCrText(ReportToPreview, "txtstate", cboState.Text)
        SetCrText(ReportToPreview, "mskPIN", txtPIN.Text)
        SetCrText(ReportToPreview, "txtCountry", cboCountry.Text)
        SetCrText(ReportToPreview, "txtSTD", txtSTDCode.Text)
        SetCrText(ReportToPreview, "mskPhone", txtPhoneNo.Text)
        SetCrText(ReportToPreview, "mskMobile", txtMobileNo1.Text)
        SetCrText(ReportToPreview, "mskmobileno2", txtMobileNo2.Text)
        SetCrText(ReportToPreview, "txtEmail1", txtEmail1.Text)
        SetCrText(ReportToPreview, "txtEmail2", txtEmail2.Text)
        SetCrText(ReportToPreview, "txtOfficerDesignation", txtAssDesignation.Text)
        SetCrText(ReportToPreview, "txtReceiptNo", txtReceiptNo.Text)
        SetCrText(ReportToPreview, "mskRetDate", mskRetDate.Text)
        SetCrText(ReportToPreview, "mskNoticeDate", mskNoticeDate.Text)
        ' IIf yields either the marker or an empty string, so both fields of each radio pair are
        ' written every time, and the field for the unchecked button is cleared.
        SetCrText(ReportToPreview, "txtAnyIncomeYes", IIf(rdo94AYes.Checked = True, "ü", ""))
        SetCrText(ReportToPreview, "txtAnyIncomeNo", IIf(rdo94ANo.Checked = True, "ü", ""))
        SetCrText(ReportToPreview, "chkPEIndiaYes", IIf(rdoPEIndiaYes.Checked = True, "ü", ""))
        SetCrText(ReportToPreview, "chkPEIndiaNo", IIf(rdoPEIndiaNo.Checked = True, "ü", ""))
        If cboFPI.SelectedIndex = 0 Then
            SetCrText(ReportToPreview, "chkFIIYes", "ü")
        ElseIf cboFPI.SelectedIndex = 1 Then
            SetCrText(ReportToPreview, "chkFIINo", "ü")
        End If
        SetCrText(ReportToPreview, "txtRegNo", txtSEBIRegNo.Text)
        SetCrText(ReportToPreview, "ChkRetFiledByRepAssesseeYes", IIf(rdoYes.Checked = True, "ü", ""))
        SetCrText(ReportToPreview, "ChkRetFiledByRepAssesseeNo", IIf(rdoNo.Checked = True, "ü", ""))
        SetCrText(ReportToPreview, "rdo94AYes", IIf(rdo94AYes.Checked = True, "ü", ""))
        SetCrText(ReportToPreview, "rdo94ANo", IIf(rdo94ANo.Checked = True, "ü", ""))

        SetCrText(ReportToPreview, "txtRepName", txtReprName.Text)
        SetCrText(ReportToPreview, "txtRepAddress", txtReprAddress.Text)
        SetCrText(ReportToPreview, "mskRepPAN", mskReprPAN.Text)
        ' The match is on the exact display text of the combo, so any change to the item wording
        ' must be made here as well. The numeric prefixes don't follow the field suffixes:
        ' "17-Revised Return-139(5)" marks cboReturnCode3, while "20-u/s 119(2)(b)" marks
        ' cboReturnCode5.
        Select Case cboReturnCode.Text
            Case "11-On or Before due date-139(1)"
                SetCrText(ReportToPreview, "cboReturnCode1", "ü")
                flgSmallCase = True
            Case "12-After due date-139(4)"
                SetCrText(ReportToPreview, "cboReturnCode2", "ü")
                flgSmallCase = True
            Case "13-In Response to Notice-u/s 142(1)"
                SetCrText(ReportToPreview, "cboReturnCode7", "ü")
                flgSmallCase = False
            Case "14-In Response to Notice-u/s 148"
                SetCrText(ReportToPreview, "cboReturnCode8", "ü")
                flgSmallCase = False
            Case "15-In Response to Notice-u/s 153A"
                SetCrText(ReportToPreview, "cboReturnCode9", "ü")
                flgSmallCase = False
            Case "16-Response to Notice-u/s 153C r/w153A"
                SetCrText(ReportToPreview, "cboReturnCode10", "ü")
                flgSmallCase = False
            Case "17-Revised Return-139(5)"
                SetCrText(ReportToPreview, "cboReturnCode3", "ü")
                flgSmallCase = False
            Case "18-Response to Notice-u/s 139(9)"
                SetCrText(ReportToPreview, "cboReturnCode6", "ü")
                flgSmallCase = False
            Case "20-u/s 119(2)(b)"
                SetCrText(ReportToPreview, "cboReturnCode5", "ü")
                flgSmallCase = False
            Case "19-Modified Return-92CD"
                SetCrText(ReportToPreview, "cboReturnCode4", "ü")
                flgSmallCase = False

        End Select
        ' Any other residential status, including an empty one, falls to the empty Case Else and
        ' marks no residency field.
        Select Case cboResStatus.Text
            Case "Resident"
                SetCrText(ReportToPreview, "txtResidentTick", "ü")
            Case "Non-Resident"
                SetCrText(ReportToPreview, "txtNonResidentTick", "ü")
            Case "R-NOR"
                SetCrText(ReportToPreview, "txOrdinarilyResidentTick", "ü")
            Case Else

        End Select
        'Section44AA
        SetCrText(ReportToPreview, "txtRetInRespToNoticeNoYes1", mskRetDate.Text)
        ' The return date and notice date are written here a second time, into separately named
        ' report fields from those filled above.
        SetCrText(ReportToPreview, "txtRetInRespToAnyNoticeNotYes1", mskNoticeDate.Text)
        If cboSec44AAYesNo.SelectedIndex = 0 Then
            SetCrText(ReportToPreview, "chkSec44AAYesTick", "ü")
        ElseIf cboSec44AAYesNo.SelectedIndex = 1 Then
            SetCrText(ReportToPreview, "chkSec44AANoTick", "ü")
        End If
        If cboSec44ABabYesNo.SelectedIndex = 0 Then
            SetCrText(ReportToPreview, "Audit44AByesTick", "ü")
        ElseIf cboSec44ABabYesNo.SelectedIndex = 1 Then
            SetCrText(ReportToPreview, "Audit44ABNoTick", "ü")
        End If
        ' Unlike the other pairs, there is no second test here: any index other than 0, including
        ' -1 for no selection, marks txtAccountAuditedNo.
        SetCrText(ReportToPreview, If(cboAccountant.SelectedIndex = 0, "txtAccountAuditedYes", "txtAccountAuditedNo"), "ü")
        SetCrText(ReportToPreview, "txtDateOfFurnishAuditReport", mskFurnishingDate.Text)
        SetCrText(ReportToPreview, "txtAuditorName", txtAuditorName.Text)
        SetCrText(ReportToPreview, "txtAuditorMembershipNo", txtAuditorMembershipNo.Text)
        SetCrText(ReportToPreview, "txtAuditorNameProprietorshipFirm", txtAuditorNameProprietorshipFirm.Text)
        SetCrText(ReportToPreview, "mskAuditorPAN", mskAuditorPAN.Text)
        SetCrText(ReportToPreview, "mskDateofAuditReport11", mskDateofAuditReport1.Text)
        ' Column 0 of each grid row holds a section label and column 1 its audit report date. Rows
        ' whose date cell is empty are skipped.
        If sprAuditSec_Sheet1.NonEmptyRowCount <> 0 Then
            ' The loop visits row indexes 0 through NonEmptyRowCount - 1.
            For i As Integer = 0 To sprAuditSec_Sheet1.NonEmptyRowCount - 1
                If sprAuditSec_Sheet1.Cells(i, 1).Text <> "" Then
                    Select Case sprAuditSec_Sheet1.Cells(i, 0).Text
                        Case "92E"
                            SetCrText(ReportToPreview, "txtAuditReportDate92E", sprAuditSec_Sheet1.Cells(i, 1).Text)
                        ' A "115JB" row writes its date into the field named
                        ' txtAuditReportDate115JC.
                        Case "115JB"
                            SetCrText(ReportToPreview, "txtAuditReportDate115JC", sprAuditSec_Sheet1.Cells(i, 1).Text)
                        ' Every other section shares one pair of fields, so the last such row
                        ' wins. For example, rows "10A" and "80IA" both with dates leave "80IA"
                        ' and its date in the report.
                        Case Else
                            SetCrText(ReportToPreview, "txtAuditReportAny", sprAuditSec_Sheet1.Cells(i, 0).Text)
                            SetCrText(ReportToPreview, "txtAuditReportDateAny", sprAuditSec_Sheet1.Cells(i, 1).Text)
                    End Select
                End If
            Next
        End If
    End Sub
End Class
