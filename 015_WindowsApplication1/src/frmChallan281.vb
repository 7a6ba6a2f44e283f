' A Windows Forms screen for entering a tax payment challan. On load it resets the form state,
' builds the assessment-year list and restores saved print offsets from the application settings.
' It then prefills the address and identity fields from the first assessee row and loads bank town
' names from the Master table. TextChanged handlers recompute the cess and grand total whenever an
' amount changes. Leaving the PAN box uppercases and validates it, then picks a status on
' frmAssesseeDetails from the PAN's fourth character.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmChallan281
    Inherits System.Windows.Forms.Form

    Friend WithEvents mskChqDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboDrawn As System.Windows.Forms.ComboBox
    Friend WithEvents txtcheque As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents updwnTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents updwnLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents txtAddress5 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailID As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents picIE As System.Windows.Forms.PictureBox
    Friend WithEvents picCrome As System.Windows.Forms.PictureBox
    Friend WithEvents chkNSDL As System.Windows.Forms.CheckBox
    Friend WithEvents lblSec139 As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Clears the shared challan id and add-new flag so the form opens with no challan loaded, then
    ''' prepares the assessment-year combo, caption and button styling.
    ''' </summary>
    Private Sub DefaultSettings()
        Dim intAY As Integer

        lnChallanId = 0
        blnAddNew = False
        TextBackColor(Panel1)
        TextBackColor(Panel2)

        ' Val takes the leading number of strAYLeft, and the list starts one year after it.
        ' Example: "2023" gives 2024, so the items run "2024-25" down to "2007-08", because
        ' Right(2025, 2) is "25".
        intAY = Val(strAYLeft) + 1
        For i As Integer = intAY To 2007 Step -1
            cboAY.Items.Add(i.ToString & "-" & Microsoft.VisualBasic.Right(i + 1, 2))
        Next
        cboAY.Text = strAY

        Me.Text = "TaxPro IT - Challan 281 - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"

        ' Looks only one level deep: MouseLeaveEvent is applied to buttons that sit directly
        ' inside a top-level container, not to buttons on the form itself or nested further down.
        For Each c As Control In Me.Controls
            For Each cb As Control In c.Controls
                If TypeOf cb Is Button Then
                    MouseLeaveEvent(cb)
                End If
            Next
        Next

    End Sub

    Private Sub frmChallan281_Load(sender As System.Object, e As System.EventArgs)
        ' Any runtime error jumps to err_Handler, which logs and reports it, then resumes at
        ' label1 and leaves, so the rest of the load is skipped.
        On Error GoTo err_Handler

        DefaultSettings()

        ' Each offset is applied only when its settings row exists. A stored value outside the
        ' NumericUpDown's Minimum/Maximum throws and is routed to the error handler.
        If dsApplicationSetting.Tables(0).Select("KeyName ='Challan281Top'").Length > 0 Then
            updwnTop.Value = dsApplicationSetting.Tables(0).Select("KeyName ='Challan281Top'")(0)("KeyValue")
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='Challan281Left'").Length > 0 Then
            updwnLeft.Value = dsApplicationSetting.Tables(0).Select("KeyName ='Challan281Left'")(0)("KeyValue")
        End If

        cboState.Items.AddRange(arrStateList)

        ' With no assessee row, every address and identity field stays blank.
        If dtAssessee.Rows.Count > 0 Then
            ' A blank or "False" ResAddressFlag selects the PA-prefixed address columns, and any
            ' other value selects the RA-prefixed ones. The same seven controls are filled either
            ' way.
            If dtAssessee.Rows(0)("ResAddressFlag").ToString = "" Or dtAssessee.Rows(0)("ResAddressFlag").ToString = "False" Then
                txtAddress1.Text = dtAssessee.Rows(0)("PAFlat").ToString
                txtAddress2.Text = dtAssessee.Rows(0)("PAPremises").ToString
                txtAddress3.Text = dtAssessee.Rows(0)("PARoad").ToString
                txtAddress4.Text = dtAssessee.Rows(0)("PAArea").ToString
                txtAddress5.Text = dtAssessee.Rows(0)("PATown").ToString
                txtPIN.Text = dtAssessee.Rows(0)("PAPin").ToString
                cboState.Text = dtAssessee.Rows(0)("PAState").ToString

            Else
                txtAddress1.Text = dtAssessee.Rows(0)("RAFlat").ToString
                txtAddress2.Text = dtAssessee.Rows(0)("RAPremises").ToString
                txtAddress3.Text = dtAssessee.Rows(0)("RARoad").ToString
                txtAddress4.Text = dtAssessee.Rows(0)("RAArea").ToString
                txtAddress5.Text = dtAssessee.Rows(0)("RATown").ToString
                txtPIN.Text = dtAssessee.Rows(0)("RAPin").ToString
                cboState.Text = dtAssessee.Rows(0)("RAState").ToString
            End If

            txtPAN.Text = dtAssessee.Rows(0)("PAN").ToString
            txtTAN.Text = dtAssessee.Rows(0)("TAN").ToString
            txtName.Text = dtAssessee.Rows(0)("AssesseeName").ToString
            txtMobileNo.Text = dtAssessee.Rows(0)("PAMobileNo").ToString
            txtEmailID.Text = dtAssessee.Rows(0)("eFileMail").ToString
        End If

        ' Fills cboTown with each distinct, non-empty col3 value from Master rows whose
        ' Description is 'Bank', sorted.
        StrSql = "select distinct col3 from Master where Description='Bank' and col3<>'' order by Col3"
        Dim dt1 As DataTable = Connect.GetTable(StrSql)
        For i As Integer = 0 To dt1.Rows.Count - 1
            cboTown.Items.Add(dt1.Rows(i).Item(0).ToString)
        Next

        FillCboAssesseeList()

        ' When the date box shows only its separators, it defaults to today in dd/MM/yyyy form.
        If txtDate.Text = "  /  /" Then txtDate.Text = Format(Date.Now, "dd/MM/yyyy")

        ' Runs after all the prefilling above, once every field holds its loaded value.
        ResetChanges(FormChangedComponent1)
label1:
        Exit Sub
err_Handler:
        ClsError.LogError("frmChallan281 - frmChallan281_Load")
        ClsError.ReportErrors()
        Resume label1
    End Sub

    ''' <summary>
    ''' Wired to both income tax and surcharge. The AY check is a plain string comparison, which
    ''' orders correctly because both sides share the "yyyy-yy" shape. Example: 1000 + 100 gives
    ''' cess 44 at 4% from "2019-20" onward, and 33 at 3% before that. Math.Round uses banker's
    ''' rounding, so 12.5 becomes 12. Blank fields count as 0 through Val.
    ''' </summary>
    Private Sub txtSurcharge_TextChanged(sender As Object, e As System.EventArgs) Handles txtSurcharge.TextChanged, txtIncomeTax.TextChanged
        If strAY >= "2019-20" Or strChallanAY >= "2019-20" Then
            ' Writing the cess raises txtEducationCess_TextChanged, which recomputes the total
            ' before the line below recomputes it again.
            txtEducationCess.Text = Math.Round((Val(txtIncomeTax.Text) + Val(txtSurcharge.Text)) * 0.04)
        Else
            txtEducationCess.Text = Math.Round((Val(txtIncomeTax.Text) + Val(txtSurcharge.Text)) * 0.03)
        End If

        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)
    End Sub

    Private Sub txtEducationCess_TextChanged(sender As Object, e As System.EventArgs) Handles txtEducationCess.TextChanged
        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)
    End Sub

    Private Sub txtInterest_TextChanged(sender As Object, e As System.EventArgs) Handles txtInterest.TextChanged
        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)
    End Sub

    Private Sub txtPenalty_TextChanged(sender As Object, e As System.EventArgs) Handles txtPenalty.TextChanged
        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)
    End Sub

    Private Sub txtOther_TextChanged(sender As Object, e As System.EventArgs) Handles txtOther.TextChanged
        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)
    End Sub

    Private Sub txtFeeUs234E_TextChanged(sender As Object, e As System.EventArgs) Handles txtFeeUs234E.TextChanged
        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)
    End Sub

    ''' <summary>
    ''' Any typed total is replaced by the sum of the seven amount fields. The reassignment raises
    ''' TextChanged once more only if the text actually differs, so it settles after one extra pass.
    ''' </summary>
    Private Sub txtTotal_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotal.TextChanged
        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text) + Val(txtFeeUs234E.Text)
    End Sub

    Private Sub txtPAN_Leave(sender As Object, e As System.EventArgs) Handles txtPAN.Leave
        On Error GoTo err_Handler

        txtPAN.Text = txtPAN.Text.ToUpper

        If ValidatePAN(txtPAN.Text) = True Then

            lblPAN.BackColor = Color.Transparent

            ' The fourth PAN character is read only after ValidatePAN succeeds, and it drives the
            ' status choice.
            Dim str1 As String = UCase(Mid(txtPAN.Text, 4, 1))

            ' Letters not listed here leave the current status untouched.
            Select Case str1
                Case "C"
                    ' These indexes refer to positions in cboStatus's item list on
                    ' frmAssesseeDetails and depend on that list's order.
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
            ' An invalid PAN marks its label red and returns focus to the box, so the user stays
            ' on it until the value passes.
            lblPAN.BackColor = Color.Red
            txtPAN.Focus()
        End If
label1:
        Exit Sub
err_Handler:
        ClsError.LogError("frmChallan281 - txtPAN_Leave")
        ClsError.ReportErrors()
        Resume label1
    End Sub

End Class
