' Fills page 1 of a Crystal Reports preview of the return from this form's controls. Text fields
' are copied straight into same-purpose report fields. Each choice made in a combo box or radio
' button is shown by writing the character ChrW(252) into the report field for the matching box.
' Every write goes through SetCrText on ReportToPreview, so that report must be loaded before
' PreviewPage1 is called. The return code also sets a local flag that decides whether the receipt
' number and return date are printed, or the return date goes into the notice-date field.
Imports System.Math
Imports Microsoft.VisualBasic.FileIO
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPage1()

        'Page-1
        Dim Exist As Boolean
        ' With Resume Next, a SetCrText call that fails, for example on a field name the report
        ' lacks, is skipped and the rest of the page is still filled; the caller never sees the
        ' error.
        On Error Resume Next
        Dim varName As String
        ' Middle and last names are appended only when non-empty, so no double spaces appear; Trim
        ' below removes the leading space when the first name is blank, e.g. "" + " Rao" gives
        ' "Rao".
        varName = txtFirstName.Text
        If txtMiddleName.Text <> "" Then varName = varName & " " & txtMiddleName.Text
        If txtLastName.Text <> "" Then varName = varName & " " & txtLastName.Text

        SetCrText(ReportToPreview, "txtPageFooter", Trim(varName) + " - A.Y. " + txtAY.Text)

        SetCrText(ReportToPreview, "txtFormAY", txtAY.Text)
        SetCrText(ReportToPreview, "txtFirstName", txtFirstName.Text)
        SetCrText(ReportToPreview, "txtMiddleName", txtMiddleName.Text)
        SetCrText(ReportToPreview, "txtLastName", txtLastName.Text)
        SetCrText(ReportToPreview, "txtPAN", txtPAN.Text)
        SetCrText(ReportToPreview, "txtAddress1", txtAddress1.Text)
        SetCrText(ReportToPreview, "txtAddress2", txtAddress2.Text)
        SetCrText(ReportToPreview, "txtAddress3", txtAddress3.Text)
        SetCrText(ReportToPreview, "txtAddress4", txtAddress4.Text)
        SetCrText(ReportToPreview, "txtCity", txtCity.Text)

        SetCrText(ReportToPreview, "cbostate", cboState.Text)
        SetCrText(ReportToPreview, "cboCountry", cboCountry.Text)
        SetCrText(ReportToPreview, "mskPIN", txtPIN.Text)
        SetCrText(ReportToPreview, "mskPhoneNo", txtMobileNo1.Text)
        SetCrText(ReportToPreview, "mskMobile", txtMobileNo2.Text)
        SetCrText(ReportToPreview, "txtEmail", txtEmail1.Text)
        SetCrText(ReportToPreview, "txtEmail2", txtEmail2.Text)

        SetCrText(ReportToPreview, "txtPassport", txtPassport.Text)
        SetCrText(ReportToPreview, "txtWard", txtAssDesignation.Text)
        SetCrText(ReportToPreview, "txtReceiptNo", txtNoticeNo.Text)

        ' mskRetDate first receives the notice date; when Exist is True it is overwritten further
        ' down with the return date, so this order must be kept.
        SetCrText(ReportToPreview, "mskRetDate", mskNoticeDate.Text)

        ' Index 0 marks the first status box; any other index, including -1 when nothing is
        ' selected, marks HUF.
        If cboStatus.SelectedIndex = 0 Then

            SetCrText(ReportToPreview, "chkIndivisual", ChrW(252))

        Else

            SetCrText(ReportToPreview, "chkHUF", ChrW(252))

        End If

        SetCrText(ReportToPreview, "mskDOB", mskDOB.Text)

        ' Only the exact texts "Male" and "Female" mark a box; any other value leaves both boxes
        ' blank, and the Aadhar choice below works the same way with "Y" and "N".
        If cboSex.Text = "Male" Then

            SetCrText(ReportToPreview, "chkMale", ChrW(252))

        ElseIf cboSex.Text = "Female" Then

            SetCrText(ReportToPreview, "chkFemale", ChrW(252))

        End If
        If cboAadhar.Text = "Y" Then
            SetCrText(ReportToPreview, "Text896", ChrW(252))
        ElseIf cboAadhar.Text = "N" Then
            SetCrText(ReportToPreview, "Text920", ChrW(252))
        End If

        Select Case cboEmployerCategory.Text

            Case "Government"

                SetCrText(ReportToPreview, "chkGovt", ChrW(252))

            Case "PSU"

                SetCrText(ReportToPreview, "chkPSU", ChrW(252))

            Case "Others"

                SetCrText(ReportToPreview, "chkOther", ChrW(252))

            ' "NA" and any unlisted text mark no employer box.
            Case "NA"


        End Select

        ' Exist is True only for codes 11 and 12. Every other listed code sets it False, and
        ' unlisted text leaves the default False. Code 15 sets the flag but marks no box.
        Select Case cboReturnCode.Text

            Case "11-On or Before due date-139(1)"

                SetCrText(ReportToPreview, "cboReturnCode1", ChrW(252))
                Exist = True

            Case "12-After due date-139(4)"

                SetCrText(ReportToPreview, "cboReturnCode2", ChrW(252))
                Exist = True

            Case "13-In Response to Notice-u/s 142(1)"

                SetCrText(ReportToPreview, "cboReturnCode4", ChrW(252))
                Exist = False

            Case "14-In Response to Notice-u/s 148"

                SetCrText(ReportToPreview, "cboReturnCode5", ChrW(252))
                Exist = False

            Case "15-In Response to Notice-u/s 153A"

                Exist = False

            Case "16-Response to Notice-u/s 153C r/w153A"

                SetCrText(ReportToPreview, "cboReturnCode6", ChrW(252))
                Exist = False

            Case "17-Revised Return-139(5)"

                SetCrText(ReportToPreview, "cboReturnCode3", ChrW(252))
                Exist = False

            Case "18-Response to Notice-u/s 139(9)"

                SetCrText(ReportToPreview, "cboReturnCode7", ChrW(252))
                Exist = False

            Case "19-Modified Return-92CD"

                SetCrText(ReportToPreview, "Text111", ChrW(252))
                Exist = False

            Case "119(2)(b)"

                SetCrText(ReportToPreview, "Text2369", ChrW(252))
                Exist = False

        End Select

        ' For codes 11 and 12 the receipt number is printed and the return date replaces the
        ' notice date in mskRetDate. Otherwise the return date goes into mskNoticeDate, and
        ' mskRetDate keeps the notice date.
        If Exist = True Then

            SetCrText(ReportToPreview, "txtReceipt", txtReceiptNo.Text)
            SetCrText(ReportToPreview, "mskRetDate", mskRetDate.Text)

        Else

            SetCrText(ReportToPreview, "mskNoticeDate", mskRetDate.Text)

        End If

        ' Text that matches none of the three cases leaves all residential-status boxes blank.
        Select Case cboResStatus.Text

            Case "Resident"

                SetCrText(ReportToPreview, "chkResident", ChrW(252))

            Case "Non-Resident"

                SetCrText(ReportToPreview, "chkNonResident", ChrW(252))

            Case "R-NOR"

                SetCrText(ReportToPreview, "chkROR", ChrW(252))

        End Select

        ' Anything other than "Yes", blank included, marks the second box, so one of the two boxes
        ' is always marked; the same holds for cboCivilCode below.
        If cbo94AYes.Text = "Yes" Then
            SetCrText(ReportToPreview, "Text391", ChrW(252))
        Else
            SetCrText(ReportToPreview, "Text386", ChrW(252))
        End If

        If cboCivilCode.Text = "Yes" Then
            SetCrText(ReportToPreview, "chkPYes", ChrW(252))
        Else
            SetCrText(ReportToPreview, "chkPNo", ChrW(252))
        End If

        ' Each radio button is tested separately, so if neither is checked, neither first-return
        ' box is marked.
        If rdoYes.Checked = True Then
            SetCrText(ReportToPreview, "chkFirstReturnYes", ChrW(252))
        End If
        If rdoNo.Checked = True Then
            SetCrText(ReportToPreview, "chkFirstReturnNo", ChrW(252))
        End If

        SetCrText(ReportToPreview, "txtReprName", txtReprName.Text)
        SetCrText(ReportToPreview, "txtReprAddress", txtReprAddress.Text)
        SetCrText(ReportToPreview, "mskReprPAN", mskReprPAN.Text)

        'Part B

        SetCrText(ReportToPreview, "txtSalIncome", Val(txtSalIncome.Text))
        ' Val reads only the leading number of the text, so a blank box prints 0.
        SetCrText(ReportToPreview, "txtHPIncome", Val(txtHPIncome.Text))
        SetCrText(ReportToPreview, "txtBussinessIncome", Val(txtBPIncome.Text))

        SetCrText(ReportToPreview, "txtSTCG15Per", Val(txtSTCG15Per.Text))
        SetCrText(ReportToPreview, "txtSTCG30per", Val(txtSTCG30Per.Text))
        SetCrText(ReportToPreview, "txtSTCGAppRate", Val(txtSTCGAppRate.Text))
        SetCrText(ReportToPreview, "txtTotalSTCG", Val(txtTotalSTCG.Text))

        ' The report field names here differ from the control names; the first argument must match
        ' the report's field name.
        SetCrText(ReportToPreview, "txtLTCG10b1", Val(txtLTCG10Per.Text))
        SetCrText(ReportToPreview, "txtLTCG20b2", Val(txtLTCG20Per.Text))
        SetCrText(ReportToPreview, "txtTotalLTCG", Val(txtLTCG.Text))
        SetCrText(ReportToPreview, "txtCGIncome", Val(txtCGIncome.Text))

    End Sub

End Class
