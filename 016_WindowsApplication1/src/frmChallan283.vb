''' <summary>
''' Edits and stores one challan 283 record per assessee and assessment year in the challan table.
''' On load the form fills the city and bank lists from the Master table, then Load283 copies the
''' stored row, if there is one, into the controls. After that the change tracker is reset, so only
''' later user edits count as changes. Each of the six amount boxes recomputes the total whenever
''' its text changes. Saving deletes the stored row and inserts a fresh one built from the controls,
''' and closing with unsaved changes offers to run that save first.
''' </summary>
Public Class frmChallan283

    ''' <summary>
    ''' Form-level row, set and table are shared by Load283 and btnSave_Click; the Load handler
    ''' declares its own local dt, which hides this field there.
    ''' </summary>
    Dim dr As DataRow
    Dim ds As DataSet
    Dim dt As DataTable


    Private Sub DefaultSettings()
        TextBackColor(Panel1)
        TextBackColor(Panel2)
        Dim i As Integer
        ' Lists assessment years newest first, from one past strAYLeft down to 2007, formatted as
        ' the year plus the last two digits of the next year; for example, strAYLeft "2010" gives
        ' 2011-12, 2010-11, 2009-10, 2008-09, 2007-08.
        For i = Val(strAYLeft) + 1 To 2007 Step -1
            cboAY.Items.Add(i.ToString & "-" & Microsoft.VisualBasic.Right(i + 1, 2))
        Next
        cboAY.Text = strAY
        Me.Text = "TaxPro IT - Challan 283 - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"
        Dim ctl As Control
        ' Looks only one level deep: buttons placed directly on the form, or nested more than one
        ' container down, are not restyled.
        For Each ctl In Me.Controls
            Dim ctlSub As Control
            For Each ctlSub In ctl.Controls
                If TypeOf ctlSub Is Button Then
                    If ctlSub.Name <> "btnViolet" And ctlSub.Name <> "btnGreen" Then
                        ctlSub.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' The close is never cancelled, so answering No discards the edits and answering Yes saves
    ''' through the same path as the Save button before the form closes.
    ''' </summary>
    Private Sub frmChallan283_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If CheckChanges(FormChangedComponent1) = True Then
            If MsgBox("Do you want to save changes", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.Yes Then
                btnSave_Click(sender, New System.EventArgs)
            End If
        End If
    End Sub

    Private Sub frmChallan283_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

On Error GoTo ErrorSub:
        ' City and bank choices come from the Master table's col1, filtered by the Description
        ' value.
        StrSql = "select col1 from Master where Description='City'"
        Dim dt As New DataTable

        dt = GetTable(StrSql)
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            Me.cboCity.Items.Add(dt.Rows(i).Item(0).ToString)
        Next

        StrSql = "select col1 from Master where Description='Bank'"
        dt = New DataTable
        dt = GetTable(StrSql)
        For i = 0 To dt.Rows.Count - 1
            Me.cboBankName.Items.Add(dt.Rows(i).Item(0).ToString)
        Next
        ' The stored challan is loaded after both lists are filled, so its saved city and bank
        ' text is set on lists that already hold their items.
        Load283()
        ' Filling the controls above fires their change events, so the tracker is reset last;
        ' otherwise the form would count as changed before the user typed anything.
        ResetChanges(FormChangedComponent1)
Proc_Exit:
        Exit Sub
ErrorSub:
        LogError("frmChallan283 - frmChallan283_Load")
        ReportErrors()
        Resume Proc_Exit

    End Sub

    Private Sub Load283()
        On Error GoTo ErrorSub:
        dt = New DataTable
        ' The assessee number, assessment year and challan number 283 pick the record; the same
        ' three values are used by the delete and select in btnSave_Click.
        StrSql = "Select * from challan where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' and ChallanNo='283'"
        dt = GetTable(StrSql)
        ' Only the first matching row is read; with no row every control keeps its empty starting
        ' value.
        If dt.Rows.Count > 0 Then
            txtDate.Text = dt.Rows(0).Item("ChallanDate").ToString
            ' Stored codes are mapped back to radio buttons; a code matching none of the options
            ' leaves all of that group's buttons as they were.
            If dt.Rows(0).Item("TaxApplicable") = "11" Then
                rdbBankCash.Checked = True
            End If
            If dt.Rows(0).Item("TaxApplicable") = "12" Then
                rdoFringeTax.Checked = True
            End If
            txtInstallmentNo.Text = dt.Rows(0).Item("InstallmentNo").ToString
            If dt.Rows(0).Item("TypeOfPayment").ToString = "100" Then
                rdoAdvTax.Checked = True
            ElseIf dt.Rows(0).Item("TypeOfPayment").ToString = "300" Then
                rdoSelfAssesTax.Checked = True
            ElseIf dt.Rows(0).Item("TypeOfPayment").ToString = "400" Then
                rdoRegularAssTax.Checked = True
            End If
            ' Each amount assignment fires its TextChanged handler and recomputes txtTotal, but
            ' the stored Total is written two lines below, so the saved total is what finally
            ' shows.
            txtTax.Text = dt.Rows(0).Item("IncomeTax").ToString
            txtSurcharge.Text = dt.Rows(0).Item("Surcharge").ToString
            txtEducationCess.Text = dt.Rows(0).Item("EducationCess").ToString
            txtInterest.Text = dt.Rows(0).Item("Interest").ToString
            txtPenalty.Text = dt.Rows(0).Item("Penalty").ToString
            txtOther.Text = dt.Rows(0).Item("Other").ToString
            txtTotal.Text = dt.Rows(0).Item("Total").ToString
            cboCity.Text = dt.Rows(0).Item("City").ToString
            cboBankName.Text = dt.Rows(0).Item("BankName").ToString
            txtBankBranch.Text = dt.Rows(0).Item("BankBranchName").ToString
            txtBSRCode.Text = dt.Rows(0).Item("BSRCode").ToString
            mskPaymentDate.Text = dt.Rows(0).Item("DateOfPayment").ToString
            txtChallanSrNo.Text = dt.Rows(0).Item("ChallanSrNo").ToString
            txtCheque.Text = dt.Rows(0).Item("ChqNo").ToString
            mskChqDate.Text = dt.Rows(0).Item("ChqDate").ToString
            cboDrawn.Text = dt.Rows(0).Item("DrawnOnBank").ToString

        End If
Proc_Exit:
        Exit Sub
ErrorSub:
        LogError("frmChallan283 - load283()")
        ReportErrors()
        Resume Proc_Exit

    End Sub

    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal.TextChanged

    End Sub

    Private Sub txtOther_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOther.TextChanged
        ' Val reads only the leading number of each box and gives 0 for blank text; for example,
        ' tax 1000, surcharge 100, cess 33 and the rest blank give a total of 1133.
        txtTotal.Text = Val(txtTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text)
    End Sub

    Private Sub txtTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTax.TextChanged
        txtTotal.Text = Val(txtTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text)
    End Sub

    Private Sub txtSurcharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged
        txtTotal.Text = Val(txtTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text)
    End Sub

    Private Sub txtEducationCess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEducationCess.TextChanged
        txtTotal.Text = Val(txtTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text)
    End Sub

    Private Sub txtInterest_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInterest.TextChanged
        txtTotal.Text = Val(txtTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text)
    End Sub

    Private Sub txtPenalty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPenalty.TextChanged
        txtTotal.Text = Val(txtTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text)
    End Sub

    Private Sub txtPAN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPAN.Leave
        On Error GoTo ErrorSub
        ' The PAN is upper-cased before validation, so lower-case input is accepted and stored in
        ' capitals.
        txtPAN.Text = txtPAN.Text.ToUpper
        If ValidatePAN(txtPAN.Text) = True Then
            lblMSG.Visible = False
            ' The fourth character of a valid PAN sets the status list on frmAssesseeDetails; a
            ' letter not listed here leaves that selection unchanged.
            Select Case UCase(Mid(txtPAN.Text, 4, 1))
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
            ' An invalid PAN shows the red message and moves focus back into the box, so the user
            ' is returned to it each time they leave.
            lblMSG.Visible = True
            lblMSG.ForeColor = Color.Red
            txtPAN.Focus()
        End If
Proc_Exit:
        Exit Sub
ErrorSub:
        LogError("frmChallan283 - txtPAN_Leave")
        ReportErrors()
        Resume Proc_Exit
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrorSub
        ' Saving replaces rather than updates: the existing 283 row is deleted first, so a failure
        ' later in this method leaves no 283 row for this assessee and year.
        StrSql = "Delete from challan where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and ChallanNo='283'"
        RunSql(StrSql)
        ' Because it runs after the delete, this select returns no rows and serves only to give
        ' the table its columns, so the new row is the only one that UpdateDataSet inserts.
        StrSql = "Select * from challan where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'and  ChallanNo='283'"
        ds = FillDataSet(StrSql)
        dt = ds.Tables(0)
        dr = dt.NewRow
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("AY") = strAY.ToString
        dr("ChallanNo") = "283"
        dr("ChallanDate") = txtDate.Text
        dr("InstallmentNo") = txtInstallmentNo.Text
        ' If neither tax option is checked, TaxApplicable is not assigned; the payment type below
        ' is handled the same way.
        If rdbBankCash.Checked = True Then
            dr("TaxApplicable") = "11"
        End If
        If rdoFringeTax.Checked = True Then
            dr("TaxApplicable") = "12"
        End If
        If rdoAdvTax.Checked = True Then
            dr("TypeOfPayment") = "100"
        ElseIf rdoSelfAssesTax.Checked = True Then
            dr("TypeOfPayment") = "300"
        ElseIf rdoRegularAssTax.Checked = True Then
            dr("TypeOfPayment") = "400"
        End If
        ' Amounts are stored as the numbers Val reads, so text such as "12abc" is saved as 12,
        ' while Total takes whatever value txtTotal shows.
        dr("IncomeTax") = Val(txtTax.Text)
        dr("Surcharge") = Val(txtSurcharge.Text)
        dr("EducationCess") = Val(txtEducationCess.Text)
        dr("Interest") = Val(txtInterest.Text)
        dr("Penalty") = Val(txtPenalty.Text)
        dr("Other") = Val(txtOther.Text)
        dr("Total") = Val(txtTotal.Text)
        dr("ChqNo") = txtCheque.Text
        dr("ChqDate") = mskChqDate.Text
        dr("DrawnOnBank") = cboDrawn.Text
        dr("City") = cboCity.Text
        dr("BankName") = cboBankName.Text
        dr("BankBranchName") = txtBankBranch.Text
        dr("BSRCode") = txtBSRCode.Text
        dr("DateOfPayment") = mskPaymentDate.Text
        dr("ChallanSrNo") = txtChallanSrNo.Text
        dt.Rows.Add(dr)
        UpdateDataSet(StrSql, dt)
        ' Clearing the tracker after a successful save stops FormClosing from asking again; when
        ' an error occurs, this line is skipped and the changes stay pending.
        ResetChanges(FormChangedComponent1)
Proc_Exit:
        Exit Sub
ErrorSub:
        LogError("frmChallan283 - btnSave_Click")
        ReportErrors()
        Resume Proc_Exit
    End Sub

    Private Sub btnePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnePayment.Click
        EPayment()
    End Sub

    Private Sub EPayment()

        On Error GoTo ErrLabel
        Dim theUrl As String
        ' Declared as Object so the browser created through COM is late bound and its members are
        ' resolved only at run time.
        Dim NewWindow As Object


        NewWindow = CreateObject("InternetExplorer.Application")
        NewWindow.Visible = True
        NewWindow.AddressBar = False
        ' The window is sized to the screen's working area, which leaves out the taskbar.
        NewWindow.Width = My.Computer.Screen.WorkingArea.Width
        NewWindow.Height = My.Computer.Screen.WorkingArea.Height

        Dim strError As String

        theUrl = "https://onlineservices.tin.egov-nsdl.com/etaxnew/tdsnontds.jsp"

        NewWindow.Navigate(theUrl)
        ' Waits until the page finishes loading, pumping messages with DoEvents so this form stays
        ' responsive; the script call below needs the loaded document.
        While NewWindow.Busy
            Application.DoEvents()
        End While

        ' Runs the page's own sendRequest script function in the loaded document, then waits again
        ' for the navigation it starts.
        NewWindow.Document.parentwindow.execScript("sendRequest(281);", "javascript")

        While NewWindow.Busy
            Application.DoEvents()
        End While
        strError = ""

Proc_Exit:
        Exit Sub
ErrLabel:
        LogError("frmChallan283 - EPayment()")
        ReportErrors()
        Resume Proc_Exit

    End Sub

    ''' <summary>
    ''' Each button's hover and leave events pass the button to the shared MouseHoverEvent and
    ''' MouseLeaveEvent helpers, which gives all of these buttons the same styling.
    ''' </summary>
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDelete_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDelete_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnePayment_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnePayment.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnePayment_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnePayment.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnNew_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnNew_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPreview_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreview_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPrint_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPrint_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' The Print Blank button uses the same shared hover handling as the other buttons.
    ''' </summary>
    Private Sub btnPrintBlank_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintBlank.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPrintBlank_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintBlank.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
End Class
