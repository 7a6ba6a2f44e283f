' Form for entering a Challan 281. Load resets state and fills the assessment-year list. It then
' restores print offsets from the application settings and copies address and identity details
' from the first assessee row. It also lists bank towns from the master table and puts today's
' date in the date box if it is empty. The amount boxes keep txtTotal equal to the sum of seven
' amounts, and a change to income tax or surcharge first recomputes the cess. Leaving the PAN box
' validates the PAN and sets the status on frmAssesseeDetails from its fourth character.
Imports System.Windows.Forms
Partial Public Class frmChallan281
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs first in Load, before any settings or assessee data are read. It clears the challan id
    ''' and add-new flag, fills the year list and sets the form caption.
    ''' </summary>
    Private Sub DefaultSettings()
        'This Function is Called on Form_Load Event

        lnChallanId = 0
        blnAddNew = False
        TextBackColor(Panel1)
        TextBackColor(Panel2)

        Dim lnAYCounter As Integer
        ' Counts down from one past Val(strAYLeft) to 2007. For example, "2019" gives "2020-21"
        ' first and "2007-08" last. If the start is below 2007, no years are added.
        For lnAYCounter = Val(strAYLeft) + 1 To 2007 Step -1
            cboAY.Items.Add(lnAYCounter.ToString & "-" & Strings.Right(lnAYCounter + 1, 2))
        Next
        cboAY.Text = strAY

        Me.Text = "GalreRen IT - Challan 281 - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"

        ' Scans only two levels: the form's direct controls and their children. Buttons nested
        ' deeper are not passed to MouseLeaveEvent.
        For Each objControl As Control In Me.Controls
            For Each CC As Control In objControl.Controls
                If TypeOf CC Is Button Then
                    Dim b As Button = CType(CC, Button)
                    MouseLeaveEvent(b)
                End If
            Next
        Next

    End Sub
    Private Sub frmChallan281_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'This subroutine is used to load form

        On Error GoTo PROC_ERR

        DefaultSettings()

        ' If no setting row matches, the up-down keeps its designer value. A stored value outside
        ' its Minimum/Maximum raises an error, which jumps to PROC_ERR and skips the rest of Load.
        If dsApplicationSetting.Tables(0).Select("KeyName ='Challan281Top'").Length > 0 Then
            updwnTop.Value = dsApplicationSetting.Tables(0).Select("KeyName ='Challan281Top'")(0).Item("KeyValue")
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='Challan281Left'").Length > 0 Then
            updwnLeft.Value = dsApplicationSetting.Tables(0).Select("KeyName ='Challan281Left'")(0).Item("KeyValue")
        End If

        cboState.Items.AddRange(arrStateList)

        ' Nothing is filled when there are no assessee rows; only the first row is read.
        If dtAssessee.Rows.Count > 0 Then
            ' An empty flag or the text of False selects the PA columns; any other value selects
            ' the RA columns.
            If dtAssessee.Rows(0).Item("ResAddressFlag").ToString = "" Or dtAssessee.Rows(0).Item("ResAddressFlag").ToString = CStr(False) Then
                txtAddress1.Text = dtAssessee.Rows(0).Item("PAFlat").ToString
                txtAddress2.Text = dtAssessee.Rows(0).Item("PAPremises").ToString
                txtAddress3.Text = dtAssessee.Rows(0).Item("PARoad").ToString
                txtAddress4.Text = dtAssessee.Rows(0).Item("PAArea").ToString
                txtAddress5.Text = dtAssessee.Rows(0).Item("PATown").ToString
                txtPIN.Text = dtAssessee.Rows(0).Item("PAPin").ToString
                cboState.Text = dtAssessee.Rows(0).Item("PAState").ToString

            Else
                txtAddress1.Text = dtAssessee.Rows(0).Item("RAFlat").ToString
                txtAddress2.Text = dtAssessee.Rows(0).Item("RAPremises").ToString
                txtAddress3.Text = dtAssessee.Rows(0).Item("RARoad").ToString
                txtAddress4.Text = dtAssessee.Rows(0).Item("RAArea").ToString
                txtAddress5.Text = dtAssessee.Rows(0).Item("RATown").ToString
                txtPIN.Text = dtAssessee.Rows(0).Item("RAPin").ToString
                cboState.Text = dtAssessee.Rows(0).Item("RAState").ToString

            End If
            ' PAN, TAN, name, mobile and e-mail come from the same row whichever address set was
            ' used.
            txtPAN.Text = dtAssessee.Rows(0).Item("PAN").ToString
            txtTAN.Text = dtAssessee.Rows(0).Item("TAN").ToString
            txtName.Text = dtAssessee.Rows(0).Item("AssesseeName").ToString
            txtMobileNo.Text = dtAssessee.Rows(0).Item("PAMobileNo").ToString
            txtEmailID.Text = dtAssessee.Rows(0).Item("eFileMail").ToString

        End If

        Dim dtTable As DataTable
        ' Collects each distinct non-empty col3 from Master rows described as Bank, sorted, as the
        ' town choices.
        StrSql = "select distinct col3 from Master where Description='Bank' and col3<>'' order by Col3"
        dtTable = Connect.GetTable(StrSql)
        Dim lnCnt As Integer
        For lnCnt = 0 To dtTable.Rows.Count - 1
            cboTown.Items.Add(dtTable.Rows(lnCnt).Item(0).ToString)
        Next

        FillCboAssesseeList()

        ' Compares against the box's text when only its separators show, so a date already entered
        ' is kept.
        If txtDate.Text = "  /  /" Then
            txtDate.Text = Format(Date.Now, "dd/MM/yyyy")
        End If

        ResetChanges(FormChangedComponent1)

PROC_EXIT:
        Exit Sub

PROC_ERR:
        ' Any error in Load is logged and reported, then the sub exits without finishing the
        ' remaining steps.
        ClsError.LogError("frmChallan281 - frmChallan281_Load")
        ClsError.ReportErrors()
        GoTo PROC_EXIT
    End Sub

    Private Sub txtSurcharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged, txtIncomeTax.TextChanged
        'This event is fired when surcharge is changed

        If strAY >= "2019-20" Or strChallanAY >= "2019-20" Then
            txtEducationCess.Text = Math.Round((Val(txtIncomeTax.Text) + Val(txtSurcharge.Text)) * 0.04)
        Else
            txtEducationCess.Text = Math.Round((Val(txtIncomeTax.Text) + Val(txtSurcharge.Text)) * (3 / 100))
        End If

        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)

    End Sub

    ''' <summary>
    ''' Val reads any non-numeric or empty box as 0, so the seven-part sum never fails on bad input.
    ''' </summary>
    Private Sub txtEducationCess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEducationCess.TextChanged
        'This event is fired when education cess is changed

        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)

    End Sub

    Private Sub txtInterest_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInterest.TextChanged
        'This event is fired when interest is changed

        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)

    End Sub

    Private Sub txtPenalty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPenalty.TextChanged
        'This event is fired when penalty is changed

        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)

    End Sub

    Private Sub txtOther_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOther.TextChanged
        'This event is fired when other is changed

        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)

    End Sub

    Private Sub txtFeeUs234E_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFeeUs234E.TextChanged
        'This event is fired when fee us 234E is changed

        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)

    End Sub

    ''' <summary>
    ''' Overwrites any typed total with the computed sum. The repeat assignment sets the same
    ''' string, so TextBox raises no further TextChanged.
    ''' </summary>
    Private Sub txtTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal.TextChanged
        'This event is fired when total value is changed

        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)

    End Sub

    Private Sub txtPAN_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPAN.Leave
        'This event is fired when pan is changed & focus is moved

        On Error GoTo PROC_ERR

        ' The PAN is uppercased in place before validation and before its fourth character is
        ' read.
        txtPAN.Text = txtPAN.Text.ToUpper

        If ValidatePAN(txtPAN.Text) Then
            lblPAN.BackColor = Color.Transparent
            ' Mid is 1-based, so this takes the fourth character. Letters not listed leave the
            ' status selection unchanged.
            Select Case UCase(Mid(txtPAN.Text, 4, 1)) '4th Character
                Case "C"
                    frmAssesseeDetails.cboStatus.SelectedIndex = 11
                Case "P"
                    frmAssesseeDetails.cboStatus.SelectedIndex = 0
                Case "H"
                    frmAssesseeDetails.cboStatus.SelectedIndex = 1
                Case "T"
                    frmAssesseeDetails.cboStatus.SelectedIndex = 6
                Case "B"
                    frmAssesseeDetails.cboStatus.SelectedIndex = 7
                Case "L"
                    frmAssesseeDetails.cboStatus.SelectedIndex = 12
                Case "J"
                    frmAssesseeDetails.cboStatus.SelectedIndex = 8
            End Select

        Else
            ' On an invalid PAN, the label turns red and focus returns to the PAN box, so the user
            ' cannot leave until the value passes.
            lblPAN.BackColor = Color.Red
            txtPAN.Focus()
        End If

PROC_EXIT:
        Exit Sub

PROC_ERR:
        ' Errors while handling the PAN are logged and reported, then the sub exits.
        ClsError.LogError("frmChallan281 - txtPAN_Leave")
        ClsError.ReportErrors()
        GoTo PROC_EXIT
    End Sub

End Class
