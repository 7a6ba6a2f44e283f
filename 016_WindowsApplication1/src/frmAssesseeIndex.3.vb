' Runs the assessee index screen: hover handlers paint violet backgrounds onto the income-head
' panels, and click handlers check the lock and the selected assessee before opening an income,
' tax or audit form and hiding this one. The add, update and view buttons embed frmAssesseeDetails
' as a borderless child inside pnlAssesseeMaster. All three set OpenFlag, OpenWidth, OpenHeight,
' intToptoBottom and openCtrl, and an OpenFlag other than 0 stops a second embed. Status menu
' items copy their text and colour onto lblReturn or lblAuditReport before the matching Assign
' routine runs. Radio buttons hide every detail group box, then animate one box and reload tax
' details.
Imports WindowsApplication1.BriteRexMain
Imports WindowsApplication1.Connect
Imports System.io
Imports System.Windows.Forms
Imports WindowsApplication1.clsCopySqlData

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the screen's startup look. The toolbar label gets a short weekday, two-digit day,
    ''' abbreviated month and four-digit year. The nested loops reach only buttons exactly three
    ''' container levels below the form, so buttons placed directly on the form or nested deeper
    ''' keep their own image.
    ''' </summary>
    Private Sub DefaultSetting()
        ToolStripLabel6.Text = Format(Date.Now, "ddd, dd-MMM-yyyy")
        TextBackColor(pnlAssesseeList)
        TextBackColor(pnlHighlight)
        TextBackColor(picDeleteAck)
        For Each C As Control In Me.Controls
            For Each C1 As Control In C.Controls
                For Each C2 As Control In C1.Controls
                    If TypeOf C2 Is Button Then
                        ' btnViolet is skipped because it is the source of the copied image, and
                        ' btnGreen keeps its own look.
                        If C2.Name <> "btnViolet" And C2.Name <> "btnGreen" Then
                            C2.BackgroundImage = btnViolet.BackgroundImage
                        End If
                    End If
                Next
            Next
        Next
        ' These are set after the loop so they override whatever image the loop gave them.
        btnSearch.BackgroundImage = My.Resources.VioletBackGround
        btnBankSave.BackgroundImage = My.Resources.VioletBackGround
        pnlDetails.BackgroundImage = My.Resources.VioletBackGround
        pnlDetails.BackgroundImageLayout = ImageLayout.Stretch
        PnlAssesseeUtility.BackgroundImage = My.Resources.VioletBackGround
        PnlAssesseeUtility.BackgroundImageLayout = ImageLayout.Stretch
        PicLock.BackgroundImage = My.Resources.UnLock
    End Sub
    ''' <summary>
    ''' While the pointer rests on a picture, its panel shows pnlViolet's background as a highlight.
    ''' </summary>
    Private Sub picHP_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHP.MouseHover

        pnl2.BackgroundImage = pnlViolet.BackgroundImage


    End Sub

    ''' <summary>
    ''' On leave, the panel keeps an income-head background only when the matching checkbox on
    ''' frmIncomeHead is ticked. Otherwise the highlight is removed. PicBP, PicCG and PicOS below
    ''' repeat this with their own checkbox and panel.
    ''' </summary>
    Private Sub picHP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHP.MouseLeave
        If frmIncomeHead.chkHP.Checked Then
            IncomeHeadBackground(pnl2)
        Else
            pnl2.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub PicBP_MouseHover(sender As Object, e As EventArgs) Handles PicBP.MouseHover
        pnl3.BackgroundImage = pnlViolet.BackgroundImage
    End Sub

    Private Sub PicBP_MouseLeave(sender As Object, e As EventArgs) Handles PicBP.MouseLeave
        If frmIncomeHead.chkBP.Checked Then
            IncomeHeadBackground(pnl3)
        Else
            pnl3.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub PicCG_MouseHover(sender As Object, e As EventArgs) Handles PicCG.MouseHover
        pnl4.BackgroundImage = pnlViolet.BackgroundImage
    End Sub

    Private Sub PicCG_MouseLeave(sender As Object, e As EventArgs) Handles PicCG.MouseLeave
        If frmIncomeHead.chkCG.Checked Then
            IncomeHeadBackground(pnl4)
        Else
            pnl4.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub PicOS_MouseHover(sender As Object, e As EventArgs) Handles PicOS.MouseHover
        pnl5.BackgroundImage = pnlViolet.BackgroundImage
    End Sub

    Private Sub PicOS_MouseLeave(sender As Object, e As EventArgs) Handles PicOS.MouseLeave
        If frmIncomeHead.chkOS.Checked Then
            IncomeHeadBackground(pnl5)
        Else
            pnl5.BackgroundImage = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Opens the agriculture section of frmTaxDetail by calling its button handler directly with
    ''' this click's arguments. A locked assessee, or an intAssesseeNo of 0 or less, stops it first.
    ''' </summary>
    Private Sub PicAgriculture_Click(sender As Object, e As EventArgs) Handles PicAgriculture.Click
        If Check_LockAssessee() Then Exit Sub
        If Not intAssesseeNo > 0 Then
            ShowMessage("Please Select Assessee from list after that click")
            Exit Sub
        End If
        frmTaxDetail.Show()
        frmTaxDetail.BringToFront()
        frmTaxDetail.btnAgriculture_Click(sender, e)
        ' The index is hidden, not closed, so its selection and state survive until it is shown
        ' again.
        Me.Visible = False
    End Sub

    Private Sub PicAgriculture_MouseHover(sender As Object, e As EventArgs) Handles PicAgriculture.MouseHover
        pnl6.BackgroundImage = pnlViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' The Agriculture, Financial and Options panels have no linked checkbox, so leaving them
    ''' always clears the highlight.
    ''' </summary>
    Private Sub PicAgriculture_MouseLeave(sender As Object, e As EventArgs) Handles PicAgriculture.MouseLeave
        pnl6.BackgroundImage = Nothing
    End Sub

    Private Sub PicFinancial_MouseHover(sender As Object, e As EventArgs) Handles PicFinancial.MouseHover
        pnl7.BackgroundImage = pnlViolet.BackgroundImage
    End Sub
    Private Sub PicFinancial_MouseLeave(sender As Object, e As EventArgs) Handles PicFinancial.MouseLeave
        pnl7.BackgroundImage = Nothing
    End Sub
    Private Sub PicOptions_MouseHover(sender As Object, e As EventArgs) Handles PicOptions.MouseHover
        pnlT1.BackgroundImage = pnlViolet.BackgroundImage
    End Sub
    Private Sub PicOptions_MouseLeave(sender As Object, e As EventArgs) Handles PicOptions.MouseLeave
        pnlT1.BackgroundImage = Nothing
    End Sub
    ''' <summary>
    ''' Toggles the search criteria group. Opening it narrows Panel1 from 372 to 350 to make room.
    ''' </summary>
    Private Sub PicAssesseeSerach_Click(sender As Object, e As EventArgs) Handles PicAssesseeSerach.Click
        Dim blnTickSearch As Boolean = False
        If Not grpSearch.Visible Then
            grpSearch.Location = New Point(370, 50)
            ' The group is made 33 wide and 410 tall.
            grpSearch.Size = New Point(33, 410)
            grpSearch.Visible = Not grpSearch.Visible
            grpSearch.BringToFront()
            Panel1.Width = 350
        Else
            ' Only checkboxes that are direct children of grpSearch count as ticked criteria.
            For Each C As Control In grpSearch.Controls
                If TypeOf C Is CheckBox Then
                    If CType(C, CheckBox).Checked Then
                        blnTickSearch = True
                        Exit For
                    End If
                End If
            Next
            If blnTickSearch Then
                ' Answering No leaves the group open with its ticks kept, and Panel1 stays at 350.
                If MsgBox("Do you want to clear select criteria.", MsgBoxStyle.YesNo, Application.ProductName) = MsgBoxResult.Yes Then
                    For Each C As Control In grpSearch.Controls
                        If TypeOf C Is CheckBox Then
                            CType(C, CheckBox).Checked = False
                        End If
                    Next

                    grpSearch.Visible = False
                    Panel1.Width = 372
                End If
            Else
                grpSearch.Visible = False
                Panel1.Width = 372
            End If
            ' This runs on every close attempt, even when the user chose to keep the criteria. If
            ' an income-head search was active, the full list is reloaded once and the flag is
            ' cleared.
            If blnIncomeHeadSearch Then
                LoadAssesseeList()
                blnIncomeHeadSearch = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows frmAssesseeDetails in Add mode. If it is already visible, only its mode and buttons
    ''' are switched in place and the view and update buttons lose their hover look.
    ''' </summary>
    Private Sub btnAddAssessee_Click(sender As Object, e As EventArgs) Handles btnAddAssessee.Click
        If Not btnAddAssessee.Enabled Then Exit Sub
        If frmAssesseeDetails.Visible Then
            frmAssesseeDetails.lblUpdateFlag.Text = "Add"
            frmAssesseeDetails.LoadAssessee()
            MouseLeaveEvent(btnView)
            MouseLeaveEvent(btnUpdate)
            frmAssesseeDetails.btnCancle.Location = New Point(370, 4)
            frmAssesseeDetails.btnSave.Visible = True
            frmAssesseeDetails.lblReadOnly.Visible = False
            Exit Sub
        End If
        MouseHoverEvent(btnAddAssessee)
        pnlPartII.BorderStyle = BorderStyle.None
        ' OpenFlag is set to 1 at the end of this, the update and the view routines. A non-zero
        ' value means the details form is already embedded, so nothing more happens.
        If OpenFlag <> 0 Then Exit Sub
        intToptoBottom = False
        OpenHeight = 670
        OpenWidth = 630
        open.Enabled = False
        frmAssesseeDetails.lblUpdateFlag.Text = "Add"
        ' A Form must stop being top-level before it can be given a parent control, otherwise
        ' WinForms rejects the Parent assignment.
        frmAssesseeDetails.TopLevel = False
        frmAssesseeDetails.Parent = pnlAssesseeMaster
        pnlAssesseeMaster.Controls.Add(frmAssesseeDetails)
        openCtrl = pnlAssesseeMaster
        pnlAssesseeMaster.Location = New Point(395, 65)
        ' Add mode makes the panel 200 shorter than this form, while view mode uses 110.
        pnlAssesseeMaster.Height = Me.Height - 200
        pnlAssesseeMaster.Width = 620
        'Showing modeless form in panel
        frmAssesseeDetails.TopLevel = False
        frmAssesseeDetails.Parent = pnlAssesseeMaster
        frmAssesseeDetails.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        pnlAssesseeMaster.Controls.Add(frmAssesseeDetails)
        frmAssesseeDetails.Show()
        'End show modeless form in panel

        pnlAssesseeMaster.Visible = True
        frmAssesseeDetails.BringToFront()
        pnlAssesseeMaster.BringToFront()
        ' The panel starts as a one-pixel strip at OpenWidth. Here that is 630, so it ends wider
        ' than the 620 set just above. OpenHeight holds 670 for later use.
        pnlAssesseeMaster.Size = New Point(OpenWidth, 1)
        Dim i As Integer = 0
        Do
            open.Enabled = True
            i += 1
        Loop Until i > 50
        frmAssesseeDetails.Show()
        openCtrl.BringToFront()
        intToptoBottom = False
        i = 0
        OpenFlag = 1
        ' strPwdShow is compared as text, so only the exact string True changes the e-filing
        ' password box's PasswordChar.
        If strPwdShow = "True" Then
            frmAssesseeDetails.txtEFilingPWD.PasswordChar = ""
        End If
    End Sub
    ''' <summary>
    ''' CheckedChanged fires when a radio button is unchecked as well as checked. HideGroupBox runs
    ''' first each time, so only the box animated by the latest call stays visible.
    ''' </summary>
    Private Sub rdoIncome_CheckedChanged(sender As Object, e As EventArgs) Handles rdoIncome.CheckedChanged
        HideGroupBox()
        ' The income box is passed 220 where the other boxes get 188. The remaining arguments are
        ' the same for all of them.
        Animate(grbIncome, 220, 503, 6, 259)
        LoadTaxDetails()
        grbIncome.BringToFront()
    End Sub
    Private Sub rdoReturn_CheckedChanged(sender As Object, e As EventArgs) Handles rdoReturn.CheckedChanged
        HideGroupBox()
        Animate(grbReturnDetails, 188, 503, 6, 259)
        LoadTaxDetails()
    End Sub
    Private Sub rdoAuditReport_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAuditReport.CheckedChanged
        HideGroupBox()
        Animate(grbAuditReport, 188, 503, 6, 259)
        LoadTaxDetails()
    End Sub

    ''' <summary>
    ''' Both focus events apply the same default text colour to the prefix box.
    ''' </summary>
    Private Sub txtPrefix_GotFocus(sender As Object, e As EventArgs) Handles txtPrefix.GotFocus
        TextDefaultColor(txtPrefix)
    End Sub

    Private Sub txtPrefix_LostFocus(sender As Object, e As EventArgs) Handles txtPrefix.LostFocus
        TextDefaultColor(txtPrefix)
    End Sub
    ''' <summary>
    ''' Builds the ITR return work-status labels in workflow order, from Prepared through filing
    ''' outcomes to closing states.
    ''' </summary>
    Public Sub ITRReturnWorkStatus()
        Dim arrWorkStatus() As String
        arrWorkStatus = {"Prepared", "To be check", "Checked", "Pending", "Paper Filed", "e-Return Filed", "e-Return Filed with DSC", "To be Revised", "Not filing", "Shifted to Other", "Assessee Died", "Not Interested"}
    End Sub
    ''' <summary>
    ''' Builds the audit-form work-status labels. It shares the first four stages with the ITR list
    ''' but has different filing outcomes.
    ''' </summary>
    Public Sub AuditFormWorkStatus()
        Dim arrWorkStatus() As String
        arrWorkStatus = {"Prepared", "To be check", "Checked", "Pending", "Return Filed", "Paper Return Filed", "Report given to Client", "To be Revised", "Not filing"}
    End Sub
    ''' <summary>
    ''' Builds the four computation work-status labels.
    ''' </summary>
    Public Sub ComputationWorkStatus()
        Dim arrWorkStatus() As String
        arrWorkStatus = {"Information awaited", "PAN Applied", "Prepared", "Pending"}
    End Sub
    ''' <summary>
    ''' Starts Financial Desktop.exe from the application folder with four space-separated
    ''' arguments: financial year, assessee number, form code and a licence letter. For example,
    ''' assessee 42 with a status ending in Company and no e-filing licence gets the tail "42 3CA
    ''' D".
    ''' </summary>
    Private Sub PicAuditReport_Click(sender As Object, e As EventArgs) Handles PicAuditReport.Click
        Dim strLicense As String = ""
        If LicenseType = License_Type.LIC_W_EFILING Then
            strLicense = "P"
        Else
            strLicense = "D"
        End If
        ' EndsWith is case-sensitive, so any status ending exactly in Company gets form 3CA and
        ' every other status gets 3CB.
        If strAssesseeStatus.EndsWith("Company") Then
            Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFinancialYear & " " & intAssesseeNo.ToString & " 3CA " & strLicense)
        Else
            Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFinancialYear & " " & intAssesseeNo.ToString & " 3CB " & strLicense)
        End If
        strLicense = Nothing
    End Sub
    Private Sub PicAuditReport_MouseHover(sender As Object, e As EventArgs) Handles PicAuditReport.MouseHover
        pnl9.BackgroundImage = My.Resources.IncomeViolet
    End Sub
    Private Sub PicAuditReport_MouseLeave(sender As Object, e As EventArgs) Handles PicAuditReport.MouseLeave
        pnl9.BackgroundImage = Nothing
    End Sub
    Private Sub PicITR_MouseHover(sender As Object, e As EventArgs) Handles picITR.MouseHover
        pnlITR.BackgroundImage = My.Resources.IncomeViolet
    End Sub
    Private Sub picITR_MouseLeave(sender As Object, e As EventArgs) Handles picITR.MouseLeave
        pnlITR.BackgroundImage = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern as the income and return radios, for the tax group box.
    ''' </summary>
    Private Sub rdbTax_CheckedChanged(sender As Object, e As EventArgs) Handles rdbTax.CheckedChanged
        HideGroupBox()
        Animate(grbTax, 188, 503, 6, 259)
        LoadTaxDetails()
    End Sub

    ''' <summary>
    ''' Shows frmAssesseeDetails in Update mode. When it is already visible, the mode is switched in
    ''' place and the view and add buttons get the plain violet image.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        If Not btnUpdate.Enabled Then Exit Sub
        If frmAssesseeDetails.Visible Then
            frmAssesseeDetails.lblUpdateFlag.Text = "Update"
            frmAssesseeDetails.LoadAssessee()
            btnView.BackgroundImage = btnViolet.BackgroundImage
            btnAddAssessee.BackgroundImage = btnViolet.BackgroundImage
            frmAssesseeDetails.btnCancle.Location = New Point(370, 4)
            frmAssesseeDetails.btnSave.Visible = True
            frmAssesseeDetails.lblReadOnly.Visible = False
            Exit Sub
        End If
        MouseHoverEvent(sender)
        ' The current assessee is remembered before validation, so intPrevAssesseeNo changes even
        ' when the update is refused.
        intPrevAssesseeNo = intAssesseeNo
        pnlPartII.BorderStyle = BorderStyle.None
        ' 0 and -1 both mean no assessee is selected. Update refuses them, while View proceeds
        ' without this check.
        If intAssesseeNo = 0 Or intAssesseeNo = -1 Then
            ShowMessage("Please Select Assessee from list after that click for update")
            Exit Sub
        End If
        If OpenFlag <> 0 Then Exit Sub
        intToptoBottom = False
        OpenHeight = 670
        OpenWidth = 620
        open.Enabled = False

        frmAssesseeDetails.TopLevel = False
        frmAssesseeDetails.Parent = pnlAssesseeMaster
        pnlAssesseeMaster.Controls.Add(frmAssesseeDetails)
        openCtrl = pnlAssesseeMaster
        frmAssesseeDetails.lblUpdateFlag.Text = "Update"
        pnlAssesseeMaster.Location = New Point(395, 65)
        ' This fixed 620 by 630 size is immediately replaced by the one-pixel strip at OpenWidth,
        ' 620, below.
        pnlAssesseeMaster.Size = New Point(620, 630)
        'Showing modeless form in panel
        frmAssesseeDetails.TopLevel = False
        frmAssesseeDetails.Parent = pnlAssesseeMaster
        frmAssesseeDetails.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        pnlAssesseeMaster.Controls.Add(frmAssesseeDetails)

        pnlAssesseeMaster.Visible = True
        pnlAssesseeMaster.BringToFront()
        pnlAssesseeMaster.Size = New Point(OpenWidth, 1)
        Dim i As Integer = 0
        Do
            open.Enabled = True
            i += 1
        Loop Until i > 50
        ' Unlike Add and View, Update calls Show only once, after the open loop.
        frmAssesseeDetails.Show()
        openCtrl.BringToFront()
        intToptoBottom = False
        i = 0
        OpenFlag = 1
        If strPwdShow = "True" Then
            frmAssesseeDetails.txtEFilingPWD.PasswordChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Makes sure a TaxDetails row exists for the selected assessee and assessment year before
    ''' opening frmIncomeHead. With nothing selected in lstAssessee, the database step is skipped
    ''' but the form still opens.
    ''' </summary>
    Private Sub btnComputation_Click(sender As Object, e As EventArgs) Handles btnComputation.Click
        If Check_LockAssessee() Then Exit Sub
        If lstAssessee.SelectedItems.Count > 0 Then
            strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtTaxDetails = GetTable(strQsql)
            ' If no row exists, one is inserted with only AssesseeNo and AY. The select is then
            ' re-run so dtTaxDetails holds that new row instead of the empty result.
            If dtTaxDetails.Rows.Count <= 0 Then
                StrSql = "insert into TaxDetails(AssesseeNo,AY)values(" & intAssesseeNo.ToString & ",'" & strAY & "')"
                RunSql(StrSql)
                strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                dtTaxDetails = GetTable(strQsql)
            End If
            ' Only assessees with status exactly Individual have income pulled from firm details
            ' before the income heads are shown.
            If strAssesseeStatus = "Individual" Then
                Dim LoadIncome As New clsCopySqlData()

                LoadIncome.LoadInComeFromFirmDetails()
            End If

        End If
        frmIncomeHead.Show()
        frmIncomeHead.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Recomputes the senior-citizen label from the assessment year and the date-of-birth text,
    ''' reading labSeniorCitizen after CheckSeniorCitizen returns.
    ''' </summary>
    Private Sub txtDOB_MaskInputRejected(sender As Object, e As MaskInputRejectedEventArgs) Handles txtDOB.MaskInputRejected
        CheckSeniorCitizen(strAYLeft, txtDOB.Text)
        lblSenior.Text = labSeniorCitizen
    End Sub
    Private Sub mnuReturn_Click(sender As Object, e As EventArgs) Handles mnuReturn.Click
        lblReturn.Text = mnuReturn.Text
    End Sub
    ''' <summary>
    ''' Each audit status item copies its own text and colour onto lblAuditReport, then calls
    ''' AssignAuditFilledStatus. The seven handlers below follow the same order.
    ''' </summary>
    Private Sub AuditChages_Click(sender As Object, e As EventArgs) Handles AuditChages.Click
        lblAuditReport.Text = AuditChages.Text
        lblAuditReport.BackColor = AuditChages.BackColor
        AssignAuditFilledStatus()
    End Sub
    Private Sub AuditChecked_Click(sender As Object, e As EventArgs) Handles AuditChecked.Click
        lblAuditReport.Text = AuditChecked.Text
        lblAuditReport.BackColor = AuditChecked.BackColor
        AssignAuditFilledStatus()
    End Sub
    Private Sub AuditFiled_Click(sender As Object, e As EventArgs) Handles AuditFiled.Click
        lblAuditReport.Text = AuditFiled.Text
        lblAuditReport.BackColor = AuditFiled.BackColor
        AssignAuditFilledStatus()
    End Sub
    Private Sub AuditFinalised_Click(sender As Object, e As EventArgs) Handles AuditFinalised.Click
        lblAuditReport.Text = AuditFinalised.Text
        lblAuditReport.BackColor = AuditFinalised.BackColor
        AssignAuditFilledStatus()
    End Sub
    Private Sub AuditInfo_Click(sender As Object, e As EventArgs) Handles AuditInfo.Click
        lblAuditReport.Text = AuditInfo.Text
        lblAuditReport.BackColor = AuditInfo.BackColor
        AssignAuditFilledStatus()
    End Sub
    Private Sub AuditIssue_Click(sender As Object, e As EventArgs) Handles AuditIssue.Click
        lblAuditReport.Text = AuditIssue.Text
        lblAuditReport.BackColor = AuditIssue.BackColor
        AssignAuditFilledStatus()
    End Sub
    Private Sub AuditNotFiled_Click(sender As Object, e As EventArgs) Handles AuditNotFiled.Click
        lblAuditReport.Text = AuditNotFiled.Text
        lblAuditReport.BackColor = AuditNotFiled.BackColor
        AssignAuditFilledStatus()
    End Sub
    Private Sub AuditRevised_Click(sender As Object, e As EventArgs) Handles AuditRevised.Click
        lblAuditReport.Text = AuditRevised.Text
        lblAuditReport.BackColor = AuditRevised.BackColor
        AssignAuditFilledStatus()
    End Sub
    ''' <summary>
    ''' Each return status item copies its own text and colour onto lblReturn, then calls
    ''' AssignReturnStatus.
    ''' </summary>
    Private Sub ReturnChanges_Click(sender As Object, e As EventArgs) Handles ReturnChanges.Click
        lblReturn.Text = ReturnChanges.Text
        lblReturn.BackColor = ReturnChanges.BackColor
        AssignReturnStatus()
    End Sub
    Private Sub ReturnCheck_Click(sender As Object, e As EventArgs) Handles ReturnCheck.Click
        lblReturn.Text = ReturnCheck.Text
        lblReturn.BackColor = ReturnCheck.BackColor
        AssignReturnStatus()
    End Sub
    ''' <summary>
    ''' This handler is wired to ReturnNotFiled and uses that item's text and colour. ReturnFiled is
    ''' handled by ReturnFiled_Click1.
    ''' </summary>
    Private Sub ReturnFiled_Click(sender As Object, e As EventArgs) Handles ReturnNotFiled.Click
        lblReturn.Text = ReturnNotFiled.Text
        lblReturn.BackColor = ReturnNotFiled.BackColor
        AssignReturnStatus()
    End Sub
    Private Sub ReturnFinalised_Click(sender As Object, e As EventArgs) Handles ReturnFinalised.Click
        lblReturn.Text = ReturnFinalised.Text
        lblReturn.BackColor = ReturnFinalised.BackColor
        AssignReturnStatus()
    End Sub
    Private Sub ReturnIssue_Click(sender As Object, e As EventArgs) Handles ReturnIssue.Click
        lblReturn.Text = ReturnIssue.Text
        lblReturn.BackColor = ReturnIssue.BackColor
        AssignReturnStatus()
    End Sub
    Private Sub ReturnRevised_Click(sender As Object, e As EventArgs) Handles ReturnRevised.Click
        lblReturn.Text = ReturnRevised.Text
        lblReturn.BackColor = ReturnRevised.BackColor
        AssignReturnStatus()
    End Sub
    Private Sub ReturnInfo_Click(sender As Object, e As EventArgs) Handles ReturnInfo.Click
        lblReturn.Text = ReturnInfo.Text
        lblReturn.BackColor = ReturnInfo.BackColor
        AssignReturnStatus()
    End Sub
    Private Sub ReturnFiled_Click1(sender As Object, e As EventArgs) Handles ReturnFiled.Click
        lblReturn.Text = ReturnFiled.Text
        lblReturn.BackColor = ReturnFiled.BackColor
        AssignReturnStatus()
    End Sub
    ''' <summary>
    ''' Hides all five detail group boxes, so the radio handlers can show exactly one.
    ''' </summary>
    Private Sub HideGroupBox()
        grbIncome.Visible = False
        grbReturnDetails.Visible = False
        grbTax.Visible = False
        grbAuditReport.Visible = False
        grbBank.Visible = False
    End Sub

    ''' <summary>
    ''' Uses the same lock and selection checks as the other income pictures. It then picks the
    ''' capital-gain form by comparing assessment-year strings.
    ''' </summary>
    Private Sub PicCG_Click(sender As Object, e As EventArgs) Handles PicCG.Click
        If Check_LockAssessee() Then Exit Sub
        If Not intAssesseeNo > 0 Then
            ShowMessage("Please Select Assessee from list after that click")
            Exit Sub
        End If
        ' The comparison is on text, and it works because years share the fixed "YYYY-YY" layout.
        ' For example, "2020-21" differs from "2021-22" at the fourth character, where 0 is below
        ' 1, so it opens frmCapitalGain19.
        If strAY >= "2021-22" Then
            frmCapitalGain.Show()
            frmCapitalGain.BringToFront()
        Else
            frmCapitalGain19.Show()
            frmCapitalGain19.BringToFront()
        End If
        Me.Visible = False
    End Sub

    Private Sub picHP_Click(sender As Object, e As EventArgs) Handles picHP.Click
        If Check_LockAssessee() Then Exit Sub
        If Not intAssesseeNo > 0 Then
            ShowMessage("Please Select Assessee from list after that click")
            Exit Sub
        End If
        frmHouseProperty.Show()
        frmHouseProperty.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the business income form. For an Individual assessee, income is first loaded from firm
    ''' details, as in btnComputation_Click.
    ''' </summary>
    Private Sub PicBP_Click(sender As Object, e As EventArgs) Handles PicBP.Click
        If Check_LockAssessee() Then Exit Sub
        If Not intAssesseeNo > 0 Then
            ShowMessage("Please Select Assessee from list after that click")
            Exit Sub
        End If
        If strAssesseeStatus = "Individual" Then
            Dim LoadIncome As New clsCopySqlData()
            LoadIncome.LoadInComeFromFirmDetails()
        End If
        frmBusiness.Show()
        frmBusiness.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub PicOS_Click(sender As Object, e As EventArgs) Handles PicOS.Click
        If Check_LockAssessee() Then Exit Sub
        If Not intAssesseeNo > 0 Then
            ShowMessage("Please Select Assessee from list after that click")
            Exit Sub
        End If
        frmOtherSource.Show()
        frmOtherSource.BringToFront()
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Shows frmAssesseeDetails in View mode. When it is already visible, it reloads, recolours its
    ''' controls for viewing and resets the other two buttons' images.
    ''' </summary>
    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        If frmAssesseeDetails.Visible Then
            frmAssesseeDetails.lblUpdateFlag.Text = "View"
            frmAssesseeDetails.LoadAssessee()
            frmAssesseeDetails.ViewControlColor()
            btnUpdate.BackgroundImage = btnViolet.BackgroundImage
            btnAddAssessee.BackgroundImage = btnViolet.BackgroundImage
            Exit Sub
        End If
        MouseHoverEvent(sender)

        pnlPartII.BorderStyle = BorderStyle.None
        intPrevAssesseeNo = intAssesseeNo
        ' View skips the assessee-number check and the password reveal that Update and Add
        ' perform.
        If OpenFlag <> 0 Then Exit Sub
        intToptoBottom = False
        OpenHeight = 670
        OpenWidth = 620
        open.Enabled = False

        frmAssesseeDetails.lblUpdateFlag.Text = "View"
        frmAssesseeDetails.TopLevel = False
        frmAssesseeDetails.Parent = pnlAssesseeMaster
        pnlAssesseeMaster.Controls.Add(frmAssesseeDetails)
        openCtrl = pnlAssesseeMaster
        pnlAssesseeMaster.Location = New Point(395, 65)
        pnlAssesseeMaster.Height = Me.Height - 110
        pnlAssesseeMaster.Width = 620
        'Showing modeless form in panel
        frmAssesseeDetails.TopLevel = False
        frmAssesseeDetails.Parent = pnlAssesseeMaster
        frmAssesseeDetails.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        pnlAssesseeMaster.Controls.Add(frmAssesseeDetails)
        frmAssesseeDetails.Show()
        'End show modeless form in panel
        pnlAssesseeMaster.Visible = True
        frmAssesseeDetails.BringToFront()
        pnlAssesseeMaster.BringToFront()
        pnlAssesseeMaster.Size = New Point(OpenWidth, 1)
        Dim i As Integer = 0
        Do
            open.Enabled = True
            i += 1
        Loop Until i > 50
        frmAssesseeDetails.Show()
        openCtrl.BringToFront()
        intToptoBottom = False
        i = 0
        OpenFlag = 1
    End Sub
    ''' <summary>
    ''' Gives the add button the same hover look that the click handler applies.
    ''' </summary>
    Private Sub btnAddAssessee_MouseHover(sender As Object, e As EventArgs) Handles btnAddAssessee.MouseHover
        MouseHoverEvent(sender)
    End Sub
End Class
