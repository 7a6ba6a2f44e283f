''' <summary>
''' Holds one challan record (number 283) per assessee and assessment year, using a Windows form
''' backed by the challan table. On load, the city and bank lists are filled from Master, and
''' Load283 copies any stored row into the controls; ResetChanges then marks that state as
''' unchanged. Saving deletes the stored row and inserts a fresh one built from the controls, and
''' closing offers to save when FormChangedComponent1 reports edits. The six amount boxes keep
''' txtTotal equal to their sum. EPayment opens a browser window through COM and runs a script on
''' the page it loads.
''' </summary>
Public Class frmChallan283
    ''' <summary>
    ''' Form-level row, dataset and table, shared by Load283 and btnSave_Click; Load declares its
    ''' own local dt, which hides this field inside that method.
    ''' </summary>
    Dim dr As DataRow
    Dim ds As DataSet
    Dim dt As DataTable
    ''' <summary>
    ''' Builds the assessment-year list in descending order, from one year after
    ''' BriteRexMain.strAYLeft down to 2007, then selects the current year and themes the buttons.
    ''' </summary>
    Private Sub DefaultSettings()
        TextBackColor(Panel1)

        TextBackColor(Panel2)

        Dim intAY, i As Integer
        intAY = Val(BriteRexMain.strAYLeft) + 1
        ' Example: if strAYLeft is "2015", intAY is 2016, so the items run "2016-17", "2015-16" …
        ' "2007-08", with Right(i + 1, 2) giving the last two digits of the following year.
        For i = intAY To 2007 Step -1
            cboAY.Items.Add(i.ToString & "-" & Microsoft.VisualBasic.Right(i + 1, 2))
        Next i
        cboAY.Text = BriteRexMain.strAY

        Me.Text = "GalreRen IT - Challan 283 - A.Y. " & BriteRexMain.strAY & " - " & BriteRexMain.strAssesseeName & " (" & BriteRexMain.strAssesseeStatus & " )"

        ' Goes only one level deep: buttons that are direct children of a top-level control get
        ' the violet image, except the two named ones. Buttons placed straight on the form or
        ' nested more deeply are not touched.
        For Each frm As Control In Me.Controls
            For Each inCtrl As Control In frm.Controls
                If TypeOf inCtrl Is Button Then
                    If inCtrl.Name <> "btnViolet" And inCtrl.Name <> "btnGreen" Then
                        inCtrl.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
                    End If
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Closing is never cancelled here. If the user answers Yes the save runs first, and any other
    ''' answer closes the form without saving.
    ''' </summary>
    Private Sub frmChallan283_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If CheckChanges(FormChangedComponent1) = True Then
            If MsgBox("Do you want to save changes", vbYesNo, "GalreRen IT") = MsgBoxResult.Yes Then
                btnSave_Click(sender, New System.EventArgs)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The order matters. Both combo lists are filled before Load283 sets their Text, and
    ''' ResetChanges runs last, so the loaded values become the baseline for the change check at
    ''' closing.
    ''' </summary>
    Private Sub frmChallan283_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any runtime error jumps to L1, which logs it, reports it and resumes at L0 to leave the
        ' handler, so later steps such as ResetChanges are skipped.
        On Error GoTo L1

        BriteRexMain.StrSql = "select col1 from Master where Description='City'"
        Dim dt As New DataTable
        dt = GetTable(BriteRexMain.StrSql)
        Dim counter As Integer
        ' Adds the first column of each returned row as a list item; an empty result leaves the
        ' list empty.
        For counter = 0 To dt.Rows.Count - 1
            cboCity.Items.Add(dt.Rows(counter).Item(0).ToString)
        Next

        BriteRexMain.StrSql = "select col1 from Master where Description='Bank'"
        dt = New DataTable
        dt = GetTable(BriteRexMain.StrSql)

        For counter = 0 To dt.Rows.Count - 1
            cboBankName.Items.Add(dt.Rows(counter).Item(0).ToString)
        Next


        Load283()
        ResetChanges(FormChangedComponent1)

L0:
        Exit Sub

L1:
        LogError("frmChallan283 - frmChallan283_Load")
        ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Reads the stored challan for the current assessee and year. Only the first returned row is
    ''' used; with no rows, the controls keep whatever they already held.
    ''' </summary>
    Private Sub Load283()

        On Error GoTo L1

        dt = New DataTable
        StrSql = "Select * from challan where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString.Replace("'", "''") & "' and ChallanNo='283'"
        dt = GetTable(BriteRexMain.StrSql)
        If dt.Rows.Count > 0 Then
            txtDate.Text = dt.Rows(0).Item("ChallanDate").ToString

            ' Each radio button is set only on a matching code, so any other stored value leaves
            ' both radio buttons as they were.
            If dt.Rows(0).Item("TaxApplicable") = "11" Then
                rdbBankCash.Checked = True
            End If

            If dt.Rows(0).Item("TaxApplicable") = "12" Then
                rdoFringeTax.Checked = True
            End If


            txtInstallmentNo.Text = dt.Rows(0).Item("InstallmentNo").ToString

            ' These codes mirror the ones btnSave_Click writes, so a saved choice round-trips to
            ' the same radio button.
            If dt.Rows(0).Item("TypeOfPayment").ToString = "100" Then
                rdoAdvTax.Checked = True
            Else
                If dt.Rows(0).Item("TypeOfPayment").ToString = "300" Then
                    rdoSelfAssesTax.Checked = True
                Else
                    If dt.Rows(0).Item("TypeOfPayment").ToString = "400" Then
                        rdoRegularAssTax.Checked = True
                    End If
                End If
            End If

            ' Each of these assignments fires a TextChanged handler that recomputes txtTotal.
            ' Because the stored Total is assigned last, it overwrites the recomputed sum.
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

L0:
        Exit Sub

L1:
        LogError("frmChallan283 - load283()")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub GroupBox6_Enter(sender As Object, e As EventArgs) Handles GroupBox6.Enter

    End Sub

    Private Sub TextBox12_TextChanged(sender As Object, e As EventArgs) Handles txtTotal.TextChanged

    End Sub

    Private Sub txtOther_TextChanged(sender As Object, e As EventArgs) Handles txtOther.TextChanged
        ' Val reads the leading numeric part of each box and treats blank or non-numeric text as
        ' 0. For example, "1000", "abc" and "12.5x" add up to 1012.5. All six amount handlers run
        ' the same sum, and editing txtTotal itself never triggers it.
        txtTotal.Text = Val(txtTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text)

    End Sub

    Private Sub txtTax_TextChanged(sender As Object, e As EventArgs) Handles txtTax.TextChanged
        txtTotal.Text = Val(txtTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text)

    End Sub

    Private Sub txtSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtSurcharge.TextChanged
        txtTotal.Text = Val(txtTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text)

    End Sub

    Private Sub txtEducationCess_TextChanged(sender As Object, e As EventArgs) Handles txtEducationCess.TextChanged
        txtTotal.Text = Val(txtTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text)

    End Sub

    Private Sub txtInterest_TextChanged(sender As Object, e As EventArgs) Handles txtInterest.TextChanged
        txtTotal.Text = Val(txtTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text)

    End Sub

    Private Sub txtPenalty_TextChanged(sender As Object, e As EventArgs) Handles txtPenalty.TextChanged
        txtTotal.Text = Val(txtTax.Text) + Val(txtSurcharge.Text) + Val(txtEducationCess.Text) + Val(txtInterest.Text) + Val(txtPenalty.Text) + Val(txtOther.Text)

    End Sub

    ''' <summary>
    ''' Upper-cases the PAN, then validates it. A valid PAN hides the message and sets the status
    ''' combo on the default instance of frmAssesseeDetails from the fourth character. An invalid
    ''' one shows the red message and puts focus back in the box.
    ''' </summary>
    Private Sub txtPAN_Leave(sender As Object, e As EventArgs) Handles txtPAN.Leave
        On Error GoTo L16
        txtPAN.Text = txtPAN.Text.ToUpper

        If ValidatePAN(txtPAN.Text) Then
            lblMSG.Visible = False
            ' Read 4th char of PAN
            Dim PanCode As String = UCase(Mid(txtPAN.Text, 4, 1))

            Select Case PanCode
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
            lblMSG.Visible = True
            lblMSG.ForeColor = Color.Red
            txtPAN.Focus()
        End If

L15:
        Exit Sub

L16:
        LogError("frmChallan283 - txtPAN_Leave")
        ReportErrors()
        Resume L15

    End Sub

    ''' <summary>
    ''' Replaces the stored record. The old row is deleted first, and the following select on the
    ''' same keys then returns an empty table that only supplies the schema for NewRow. The single
    ''' new row is written back through UpdateDataSet with that same select text.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click


        On Error GoTo L1

        With Me
            StrSql = "Delete from challan where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
          " and AY='" & strAY.ToString.Replace("'", "''") & "' and ChallanNo='283'"
            RunSql(StrSql)


            StrSql = "Select * from challan where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString.Replace("'", "''") & "'and  ChallanNo='283'"
            ds = FillDataSet(StrSql)
            dt = ds.Tables(0)

            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY.ToString
            dr.Item("ChallanNo") = "283"
            dr.Item("ChallanDate") = txtDate.Text
            dr.Item("InstallmentNo") = txtInstallmentNo.Text

            ' If neither radio button is checked, TaxApplicable is not assigned and keeps the new
            ' row's default.
            If rdbBankCash.Checked = True Then
                dr.Item("TaxApplicable") = "11"
            End If

            If rdoFringeTax.Checked = True Then
                dr.Item("TaxApplicable") = "12"
            End If


            ' Same code mapping as Load283. If no payment-type radio button is checked, the column
            ' is left unassigned.
            If rdoAdvTax.Checked = True Then
                dr.Item("TypeOfPayment") = "100"
            Else
                If rdoSelfAssesTax.Checked = True Then
                    dr.Item("TypeOfPayment") = "300"
                Else
                    If rdoRegularAssTax.Checked = True Then
                        dr.Item("TypeOfPayment") = "400"
                    End If
                End If
            End If

            ' Amounts are stored as the numbers Val parses, so "abc" saves as 0. Total is parsed
            ' again from the box rather than recomputed.
            dr.Item("IncomeTax") = Val(txtTax.Text)
            dr.Item("Surcharge") = Val(txtSurcharge.Text)
            dr.Item("EducationCess") = Val(txtEducationCess.Text)
            dr.Item("Interest") = Val(txtInterest.Text)
            dr.Item("Penalty") = Val(txtPenalty.Text)
            dr.Item("Other") = Val(txtOther.Text)
            dr.Item("Total") = Val(txtTotal.Text)

            dr.Item("ChqNo") = txtCheque.Text
            dr.Item("ChqDate") = mskChqDate.Text
            dr.Item("DrawnOnBank") = cboDrawn.Text


            dr.Item("City") = cboCity.Text
            dr.Item("BankName") = cboBankName.Text
            dr.Item("BankBranchName") = txtBankBranch.Text
            dr.Item("BSRCode") = txtBSRCode.Text
            dr.Item("DateOfPayment") = mskPaymentDate.Text
            dr.Item("ChallanSrNo") = txtChallanSrNo.Text

            dt.Rows.Add(dr)
            UpdateDataSet(StrSql, dt)
        End With

        ' Runs only after a successful save; clearing the change state stops the closing prompt
        ' from asking again.
        ResetChanges(FormChangedComponent1)

L0:
        Exit Sub

L1:
        LogError("frmChallan283 - btnSave_Click")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub btnePayment_Click(sender As Object, e As EventArgs) Handles btnePayment.Click
        EPayment()
    End Sub

    ''' <summary>
    ''' Late binding (ie is untyped) lets these property and method calls resolve at run time on the
    ''' browser COM object. The window is sized to the screen's working area, and any failure,
    ''' including a missing ProgID, goes to the error handler.
    ''' </summary>
    Private Sub EPayment()
        On Error GoTo L1
        Dim ie
        ie = CreateObject("InternetExplorer.Application")
        ie.Visible = True
        ie.AddressBar = False   'True to show the address bar with the toolbars.
        ie.Width = My.Computer.Screen.WorkingArea.Width
        ie.Height = My.Computer.Screen.WorkingArea.Height
        Dim url As String
        url = "https://onlineservices.tin.egov-nsdl.com/etaxnew/tdsnontds.jsp"
        ie.Navigate(url)
        ' Waits for navigation to finish while pumping messages through DoEvents, so the form
        ' stays responsive. The script call below needs the loaded document.
        While ie.Busy
            Application.DoEvents()
        End While
        ' Runs a page-defined script function with the given argument, then waits again until the
        ' browser is idle.
        ie.Document.parentwindow.execScript("sendRequest(281);", "javascript")
        While ie.Busy
            Application.DoEvents()
        End While


        Dim querystring As String = ""

L0:
        Exit Sub
L1:
        LogError("frmChallan283 - EPayment()")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Every button's hover and leave handler passes its sender to the shared MouseHoverEvent or
    ''' MouseLeaveEvent, so one routine styles whichever button raised the event.
    ''' </summary>
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnDelete_MouseHover(sender As Object, e As EventArgs) Handles btnDelete.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDelete_MouseLeave(sender As Object, e As EventArgs) Handles btnDelete.MouseLeave
        MouseLeaveEvent(sender)
    End Sub


    Private Sub btnePayment_MouseHover(sender As Object, e As EventArgs) Handles btnePayment.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnePayment_MouseLeave(sender As Object, e As EventArgs) Handles btnePayment.MouseLeave
        MouseLeaveEvent(sender)
    End Sub


    Private Sub btnNew_MouseHover(sender As Object, e As EventArgs) Handles btnNew.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnNew_MouseLeave(sender As Object, e As EventArgs) Handles btnNew.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPreview_MouseHover(sender As Object, e As EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreview_MouseLeave(sender As Object, e As EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPrint_MouseHover(sender As Object, e As EventArgs) Handles btnPrint.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPrint_MouseLeave(sender As Object, e As EventArgs) Handles btnPrint.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPrintBlank_MouseHover(sender As Object, e As EventArgs) Handles btnPrintBlank.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPrintBlank_MouseLeave(sender As Object, e As EventArgs) Handles btnPrintBlank.MouseLeave
        MouseLeaveEvent(sender)
    End Sub


End Class
