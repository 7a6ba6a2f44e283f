' Drives the assessee index form's navigation. Hovering over icon panels paints a violet
' background behind them. Icon clicks check for an unlocked, selected assessee, open the matching
' income-head or detail form, and hide this form. The Add, Update and View buttons embed
' frmAssesseeDetails inside pnlAssesseeMaster and set its lblUpdateFlag to Add, Update or View.
' The handlers share intAssesseeNo, strAY, strAssesseeStatus and OpenFlag. OpenFlag is 0 until the
' details form is first embedded; after that, the buttons only switch its mode and reload it.
' Status menu items copy their caption and colour into a label and then call a status routine, and
' radio buttons swap which group box is shown.
Imports BriteRex.API21
Imports ElvaTec
Imports RestSharp
Imports System.util
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports DradaRio
Imports System.Object
Imports Newtonsoft.Json
Imports System.Net.Mail
Imports TaxProUpdate
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports DocManager

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

#Region "AssesssesseeList and Details and Addition/Updation"


  ''' <summary>
  ''' On leave, the highlight stays only if the matching income head is ticked on frmIncomeHead, so
  ''' a chosen head stays marked after the mouse moves away; otherwise the panel's background is
  ''' cleared.
  ''' </summary>
  Private Sub picHP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHP.MouseLeave
        If frmIncomeHead.chkHP.Checked Then
            IncomeHeadBackground(pnl2)
        Else
            pnl2.BackgroundImage = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Hover reuses pnlViolet's image instead of loading a resource, so every highlighted panel
    ''' shows the same picture as that template panel.
    ''' </summary>
    Private Sub PicBP_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicBP.MouseHover
        pnl3.BackgroundImage = pnlViolet.BackgroundImage
    End Sub

  ''' <summary>
  ''' Same rule as house property, keyed to chkBP: keep the highlight if business income is ticked,
  ''' else clear it.
  ''' </summary>
  Private Sub PicBP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicBP.MouseLeave
        If frmIncomeHead.chkBP.Checked Then
            IncomeHeadBackground(pnl3)
        Else

            pnl3.BackgroundImage = Nothing
        End If
    End Sub

  Private Sub PicCG_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicCG.MouseHover
        pnl4.BackgroundImage = pnlViolet.BackgroundImage
    End Sub

  ''' <summary>
  ''' Keyed to chkCG: the capital gain panel keeps its highlight only while that checkbox is ticked.
  ''' </summary>
  Private Sub PicCG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicCG.MouseLeave
        If frmIncomeHead.chkCG.Checked Then
            IncomeHeadBackground(pnl4)
        Else

            pnl4.BackgroundImage = Nothing
        End If
    End Sub

  Private Sub PicOS_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicOS.MouseHover
        pnl5.BackgroundImage = pnlViolet.BackgroundImage
    End Sub

  ''' <summary>
  ''' Keyed to chkOS for the other sources panel.
  ''' </summary>
  Private Sub PicOS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicOS.MouseLeave
        If frmIncomeHead.chkOS.Checked Then
            IncomeHeadBackground(pnl5)
        Else
            pnl5.BackgroundImage = Nothing
        End If
    End Sub

  ''' <summary>
  ''' Guard order used by every navigation click here: the lock check runs first, then a selected
  ''' assessee is required; any number of 0 or below, including -1, counts as no selection.
  ''' </summary>
  Private Sub PicAgriculture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicAgriculture.Click

        If Check_LockAssessee() Then Exit Sub

        If intAssesseeNo <= 0 Then
            ShowMessage("Please Select Assessee from list after that click")
            Exit Sub
        End If
      frmTaxDetail.Show()
      frmTaxDetail.BringToFront()
      ' Calls frmTaxDetail's agriculture button handler directly with this click's sender and
      ' args, so the tax detail form opens straight on its agriculture section.
      frmTaxDetail.btnAgriculture_Click(sender, e)
      Me.Visible = False
  End Sub

  Private Sub PicAgriculture_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicAgriculture.MouseHover
    pnl6.BackgroundImage = pnlViolet.BackgroundImage
  End Sub

  ''' <summary>
  ''' The agriculture, financial and options panels have no income-head checkbox, so leaving them
  ''' always clears the highlight.
  ''' </summary>
  Private Sub PicAgriculture_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicAgriculture.MouseLeave
    pnl6.BackgroundImage = Nothing
  End Sub

  Private Sub PicFinancial_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFinancial.MouseHover
    pnl7.BackgroundImage = pnlViolet.BackgroundImage
  End Sub

  Private Sub PicFinancial_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFinancial.MouseLeave
    pnl7.BackgroundImage = Nothing
  End Sub

  Private Sub PicOptions_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicOptions.MouseHover
    pnlT1.BackgroundImage = pnlViolet.BackgroundImage
  End Sub

  Private Sub PicOptions_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicOptions.MouseLeave
    pnlT1.BackgroundImage = Nothing
  End Sub

  ''' <summary>
  ''' Toggles the search criteria group. Opening it moves the group to (370, 90) and narrows Panel1
  ''' from 372 to 350. Closing it first asks whether to clear the criteria if any checkbox is
  ''' ticked; answering No leaves the group open.
  ''' </summary>
  Private Sub PicAssesseeSerach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicAssesseeSerach.Click
    Dim blnChecked As Boolean = False
    If grpSearch.Visible = False Then
      grpSearch.Location = New Point(370, 90)
      grpSearch.Size = New Point(33, 410)
      grpSearch.Visible = Not grpSearch.Visible
      grpSearch.BringToFront()
      Panel1.Width = 350

    Else
            ' Only the direct children of grpSearch are visited, so checkboxes inside nested
            ' containers are not counted; Exit For stops at the first ticked one.
            For Each Ctrl As Windows.Forms.Control In grpSearch.Controls
                If TypeOf Ctrl Is CheckBox Then
                    With CType(Ctrl, CheckBox)
                        If .Checked = True Then blnChecked = True : Exit For
                    End With
                End If
            Next
      If blnChecked Then
                If MsgBox("Do you want to clear select criteria.", MsgBoxStyle.YesNo, Application.ProductName) = MsgBoxResult.Yes Then
                    For Each Ctrl As Windows.Forms.Control In grpSearch.Controls
                        ' Unticks every direct-child checkbox before hiding the group, so the next
                        ' opening starts with no criteria.
                        If TypeOf Ctrl Is CheckBox Then CType(Ctrl, CheckBox).Checked = False
                    Next
                    grpSearch.Visible = False
                    Panel1.Width = 372
                End If
            Else
                grpSearch.Visible = False
                Panel1.Width = 372
            End If
            ' Runs on every close attempt, including when the user answered No. It reloads the
            ' assessee list once and resets the flag so a later close does not reload it again.
            If blnIncomeHeadSearch Then LoadAssesseeList() : blnIncomeHeadSearch = False
        End If
    End Sub

  ''' <summary>
  ''' The Enabled test matters when this handler is invoked from code rather than by a user click.
  ''' When the details form is already showing, it only switches to Add mode and reloads; otherwise
  ''' it embeds the form.
  ''' </summary>
  Private Sub btnAddAssessee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddAssessee.Click
    If btnAddAssessee.Enabled = False Then
      Exit Sub
    End If
        If frmAssesseeDetails.Visible Then
            frmAssesseeDetails.lblUpdateFlag.Text = "Add"
            frmAssesseeDetails.LoadAssessee()
            MouseLeaveEvent(btnView)
            MouseLeaveEvent(btnUpdate)
            ' Add mode allows editing, so Save is shown, the read-only label is hidden and Cancel
            ' is placed at x 370 within the details form.
            frmAssesseeDetails.btnCancle.Location = New System.Drawing.Point(370, 4)
            frmAssesseeDetails.btnSave.Visible = True
            frmAssesseeDetails.lblReadOnly.Visible = False
            Exit Sub
        End If
    MouseHoverEvent(btnAddAssessee)
    pnlPartII.BorderStyle = BorderStyle.None

    ' OpenFlag 0 means the details form has not been embedded yet. It is set to 1 at the end, so
    ' later clicks take the visible-form path above instead.
    If OpenFlag = 0 Then
      intToptoBottom = False
      OpenHeight = 670
      OpenWidth = 630
      open.Enabled = False
      frmAssesseeDetails.lblUpdateFlag.Text = "Add"
      ' TopLevel must be False before a Form can be added to another control's Controls
      ' collection; WinForms rejects adding a top-level control as a child.
      frmAssesseeDetails.TopLevel = False
      frmAssesseeDetails.Parent = pnlAssesseeMaster
      pnlAssesseeMaster.Controls.Add(frmAssesseeDetails)
      openCtrl = pnlAssesseeMaster
      pnlAssesseeMaster.Location = New Point(430, 68)
      ' Add sizes the panel to the form height minus 200 and width 620, but the size is reset
      ' below to OpenWidth by 1, so only the width 630 from OpenWidth lasts.
      pnlAssesseeMaster.Height = Me.Height - 200
      pnlAssesseeMaster.Width = 620
      frmAssesseeDetails.TopLevel = False
      frmAssesseeDetails.Parent = pnlAssesseeMaster
      frmAssesseeDetails.FormBorderStyle = Windows.Forms.FormBorderStyle.None
      pnlAssesseeMaster.Controls.Add(frmAssesseeDetails)
      frmAssesseeDetails.Show()
      pnlAssesseeMaster.Visible = True
      frmAssesseeDetails.BringToFront()
      pnlAssesseeMaster.BringToFront()
      ' The panel is collapsed to a height of 1 pixel after being shown. OpenHeight 670 and
      ' OpenWidth were stored above for use once open is enabled.
      pnlAssesseeMaster.Size = New System.Drawing.Point(OpenWidth, 1)
      Dim intK As Integer = 0
      Do

        open.Enabled = True

        intK = intK + 1

      Loop Until intK > 50

      frmAssesseeDetails.Show()
      openCtrl.BringToFront()
      intToptoBottom = False
      intK = 0
      OpenFlag = 1
      ' When strPwdShow holds the text True, the e-filing password box is unmasked so the stored
      ' password shows as plain text.
      If strPwdShow = "True" Then
        frmAssesseeDetails.txtEFilingPWD.PasswordChar = ""
      End If
    End If

    End Sub

  ''' <summary>
  ''' CheckedChanged fires on both checking and unchecking, so switching radios also runs the
  ''' handler of the radio losing its check. Both calls hide all boxes, animate one and reload tax
  ''' details.
  ''' </summary>
  Private Sub rdoIncome_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIncome.CheckedChanged
    HideGroupBox()
    Animate(grbIncome, 230, 590, 6, 259)
    LoadTaxDetails()
    ' Only the income box is explicitly brought to the front after animating.
    grbIncome.BringToFront()
  End Sub

  Private Sub rdoReturn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoReturn.CheckedChanged
    HideGroupBox()
    Animate(grbReturnDetails, 230, 590, 6, 259)
    LoadTaxDetails()

  End Sub

  Private Sub rdoAuditReport_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAuditReport.CheckedChanged
    HideGroupBox()
    Animate(grbAuditReport, 230, 590, 6, 259)
    LoadTaxDetails()
  End Sub

  ''' <summary>
  ''' Both focusing and leaving call TextDefaultColor, so the prefix box's colour is reset in either
  ''' direction.
  ''' </summary>
  Private Sub txtPrefix_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrefix.GotFocus
    TextDefaultColor(txtPrefix)
  End Sub

  Private Sub txtPrefix_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrefix.LostFocus
    TextDefaultColor(txtPrefix)
  End Sub

  Sub ITRReturnWorkStatus()
    Dim strWorkStatus() As String = {"Prepared", "To be check", "Checked", "Pending", "Paper Filed", "e-Return Filed", "e-Return Filed with DSC", "To be Revised", "Not filing", "Shifted to Other", "Assessee Died", "Not Interested"}
  End Sub

  Sub AuditFormWorkStatus()
    Dim strWorkStatus() As String = {"Prepared", "To be check", "Checked", "Pending", "Return Filed", "Paper Return Filed", "Report given to Client", "To be Revised", "Not filing"}
  End Sub

  Sub ComputationWorkStatus()
    Dim strWorkStatus() As String = {"Information awaited", "PAN Applied", "Prepared", "Pending"}
  End Sub

  ''' <summary>
  ''' Launches an external executable from the application's startup folder. Its arguments are the
  ''' financial year, the assessee number, an audit form code and a licence letter, separated by
  ''' spaces. The letter is P for the e-filing licence and D otherwise.
  ''' </summary>
  Private Sub PicAuditReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicAuditReport.Click

    Dim strLicType As String = ""
    If LicenseType = License_Type.LIC_W_EFILING Then
      strLicType = "P"
    Else
      strLicType = "D"
    End If
    If FreeUserNoOfDaysAsOnCurrentDate <= 15 And LicenseType = License_Type.LIC_FREE_VERSION Then
      ShowMessage("In Free Version This TaxPro IT Platinum Version Feature available only for 15 Days from Date of your Registration.")

    End If
    ' EndsWith is case-sensitive here. For example, assessee 17 with status Domestic Company under
    ' the e-filing licence gets arguments ending in 17 3CA P. A status not ending in Company, such
    ' as Individual, gets 3CB instead.
    If strAssesseeStatus.EndsWith("Company") Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFinancialYear & " " & intAssesseeNo.ToString & " 3CA " & strLicType)
        Else
            System.Diagnostics.Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFinancialYear & " " & intAssesseeNo.ToString & " 3CB " & strLicType)
        End If
    strLicType = Nothing
    End Sub

  ''' <summary>
  ''' Unlike most panels, the audit report and ITR panels take their highlight straight from
  ''' My.Resources.IncomeViolet.
  ''' </summary>
  Private Sub PicAuditReport_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicAuditReport.MouseHover
    pnl9.BackgroundImage = My.Resources.IncomeViolet
  End Sub

  Private Sub PicAuditReport_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicAuditReport.MouseLeave
    pnl9.BackgroundImage = Nothing
  End Sub

#End Region

  Private Sub PicITR_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picITR.MouseHover
    pnlITR.BackgroundImage = My.Resources.IncomeViolet

  End Sub

  Private Sub picITR_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picITR.MouseLeave
    pnlITR.BackgroundImage = Nothing
  End Sub

  ''' <summary>
  ''' The tax box animates with 188 and 503 as its first two arguments, where the other radios pass
  ''' 230 and 590.
  ''' </summary>
  Private Sub rdbTax_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbTax.CheckedChanged
    HideGroupBox()
    Animate(grbTax, 188, 503, 6, 259)
    LoadTaxDetails()
  End Sub

  ''' <summary>
  ''' Follows the same two paths as Add. When the details form is already visible, the View and Add
  ''' buttons get btnViolet's image directly instead of going through MouseLeaveEvent.
  ''' </summary>
  Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
    If btnUpdate.Enabled = False Then
            Exit Sub
        End If
        If frmAssesseeDetails.Visible Then
            frmAssesseeDetails.lblUpdateFlag.Text = "Update"
            frmAssesseeDetails.LoadAssessee()
            btnView.BackgroundImage = btnViolet.BackgroundImage
            btnAddAssessee.BackgroundImage = btnViolet.BackgroundImage
            frmAssesseeDetails.btnCancle.Location = New System.Drawing.Point(370, 4)
            frmAssesseeDetails.btnSave.Visible = True
            frmAssesseeDetails.lblReadOnly.Visible = False
            Exit Sub
        End If
    MouseHoverEvent(sender)
    ' intPrevAssesseeNo is recorded before the selection check, so it is overwritten even when the
    ' check below rejects the click.
    intPrevAssesseeNo = intAssesseeNo
    pnlPartII.BorderStyle = BorderStyle.None
    ' Only 0 and -1 are rejected here, whereas the icon clicks reject any number of 0 or below.
    If intAssesseeNo = 0 Or intAssesseeNo = -1 Then
      ShowMessage("Please Select Assessee from list after that click for update")
      Exit Sub
    End If
    If OpenFlag = 0 Then
      intToptoBottom = False
      OpenHeight = 670
      OpenWidth = 620
      open.Enabled = False
      frmAssesseeDetails.TopLevel = False
      frmAssesseeDetails.Parent = pnlAssesseeMaster
      pnlAssesseeMaster.Controls.Add(frmAssesseeDetails)
      openCtrl = pnlAssesseeMaster
      frmAssesseeDetails.lblUpdateFlag.Text = "Update"

      pnlAssesseeMaster.Location = New Point(430, 68)
      ' Update sets a fixed 590 by 630 size before collapsing the panel to OpenWidth 620 by 1.
      pnlAssesseeMaster.Size = New Point(590, 630)
      frmAssesseeDetails.TopLevel = False
      frmAssesseeDetails.Parent = pnlAssesseeMaster
      frmAssesseeDetails.FormBorderStyle = Windows.Forms.FormBorderStyle.None
      pnlAssesseeMaster.Controls.Add(frmAssesseeDetails)
      pnlAssesseeMaster.Visible = True
      pnlAssesseeMaster.BringToFront()
      pnlAssesseeMaster.Size = New System.Drawing.Point(OpenWidth, 1)
      Dim intK As Integer = 0
      Do

        open.Enabled = True

        intK = intK + 1

      Loop Until intK > 50

      ' Unlike Add and View, Update shows the details form only after the loop and does not bring
      ' the form itself to the front.
      frmAssesseeDetails.Show()
      openCtrl.BringToFront()
      intToptoBottom = False
      intK = 0
      OpenFlag = 1
      If strPwdShow = "True" Then
        frmAssesseeDetails.txtEFilingPWD.PasswordChar = ""
      End If
    End If
  End Sub

    ''' <summary>
    ''' Makes sure a TaxDetails row exists for the selected assessee and year, then opens the income
    ''' head form. The form opens even when no list item is selected, in which case no row is
    ''' checked.
    ''' </summary>
    Private Sub btnComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComputation.Click
        If Check_LockAssessee() Then Exit Sub
        If lstAssessee.SelectedItems.Count > 0 Then
            ' Single quotes in strAY are doubled so the value stays inside its SQL string literal.
            ' The assessee number is an integer, so it is written without quotes.
            strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
            dtTaxDetails = GetTable(strQsql)
            If dtTaxDetails.Rows.Count <= 0 Then
                StrSql = "insert into TaxDetails(AssesseeNo,AY)values(" & intAssesseeNo.ToString & ",'" & Replace(strAY, "'", "''") & "')"
                RunSql(StrSql)
                ' The table is selected again after the insert because RunSql does not refresh
                ' dtTaxDetails, and later code reads the new row from it.
                strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
                dtTaxDetails = GetTable(strQsql)
            End If
            ' Individuals get income pulled in from their firm details before the income heads
            ' open; the business icon click does the same.
            If strAssesseeStatus = "Individual" Then
                Dim objCopysqlData As New clsCopySqlData
                objCopysqlData.LoadInComeFromFirmDetails()
            End If
        End If
        frmIncomeHead.Show()
        frmIncomeHead.BringToFront()
        Me.Visible = False
    End Sub

  ''' <summary>
  ''' MaskInputRejected fires only when the mask rejects a keystroke, not on every accepted change.
  ''' It recomputes senior citizen status from strAYLeft and the current DOB text, then shows
  ''' labSeniorCitizen.
  ''' </summary>
  Private Sub txtDOB_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtDOB.MaskInputRejected

    CheckSeniorCitizen(strAYLeft, txtDOB.Text)
    lblSenior.Text = labSeniorCitizen

  End Sub

  ''' <summary>
  ''' Each audit status item copies its own caption and back colour into lblAuditReport, then calls
  ''' AssignAuditFilledStatus. The label is always set before that call.
  ''' </summary>
  Private Sub AuditChages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditChages.Click
    lblAuditReport.Text = AuditChages.Text
    lblAuditReport.BackColor = AuditChages.BackColor

    AssignAuditFilledStatus()
  End Sub

  Private Sub AuditChecked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditChecked.Click
    lblAuditReport.Text = AuditChecked.Text
    lblAuditReport.BackColor = AuditChecked.BackColor
    AssignAuditFilledStatus()
  End Sub

  Private Sub AuditFiled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditFiled.Click
    lblAuditReport.Text = AuditFiled.Text
    lblAuditReport.BackColor = AuditFiled.BackColor
    AssignAuditFilledStatus()
  End Sub

  Private Sub AuditFinalised_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditFinalised.Click
    lblAuditReport.Text = AuditFinalised.Text
    lblAuditReport.BackColor = AuditFinalised.BackColor
    AssignAuditFilledStatus()
  End Sub

  Private Sub AuditInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditInfo.Click
    lblAuditReport.Text = AuditInfo.Text
    lblAuditReport.BackColor = AuditInfo.BackColor
    AssignAuditFilledStatus()
  End Sub

  Private Sub AuditIssue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditIssue.Click
    lblAuditReport.Text = AuditIssue.Text
    lblAuditReport.BackColor = AuditIssue.BackColor
    AssignAuditFilledStatus()
  End Sub

  Private Sub AuditNotFiled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditNotFiled.Click
    lblAuditReport.Text = AuditNotFiled.Text
    lblAuditReport.BackColor = AuditNotFiled.BackColor
    AssignAuditFilledStatus()
  End Sub

  Private Sub AuditRevised_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditRevised.Click
    lblAuditReport.Text = AuditRevised.Text
    lblAuditReport.BackColor = AuditRevised.BackColor
    AssignAuditFilledStatus()
  End Sub

  ''' <summary>
  ''' Return status items follow the same pattern with lblReturn and AssignReturnStatus.
  ''' </summary>
  Private Sub ReturnChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnChanges.Click
    lblReturn.Text = ReturnChanges.Text
    lblReturn.BackColor = ReturnChanges.BackColor
    AssignReturnStatus()

  End Sub

  Private Sub ReturnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnCheck.Click
    lblReturn.Text = ReturnCheck.Text
    lblReturn.BackColor = ReturnCheck.BackColor
    AssignReturnStatus()
  End Sub

  ''' <summary>
  ''' Despite its name, this handler is wired to ReturnNotFiled; the ReturnFiled item is handled by
  ''' ReturnFiled_Click1 below.
  ''' </summary>
  Private Sub ReturnFiled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnNotFiled.Click
    lblReturn.Text = ReturnNotFiled.Text
    lblReturn.BackColor = ReturnNotFiled.BackColor
    AssignReturnStatus()

  End Sub

  Private Sub ReturnFiledProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnFiledProceed.Click
    lblReturn.Text = ReturnFiledProceed.Text
    lblReturn.BackColor = ReturnFiledProceed.BackColor
    AssignReturnStatus()

  End Sub

  Private Sub ReturnFinalised_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnFinalised.Click
    lblReturn.Text = ReturnFinalised.Text
    lblReturn.BackColor = ReturnFinalised.BackColor
    AssignReturnStatus()

  End Sub

  Private Sub ReturnIssue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnIssue.Click
    lblReturn.Text = ReturnIssue.Text
    lblReturn.BackColor = ReturnIssue.BackColor
    AssignReturnStatus()
  End Sub

  Private Sub ReturnRevised_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnRevised.Click
    lblReturn.Text = ReturnRevised.Text
    lblReturn.BackColor = ReturnRevised.BackColor
    AssignReturnStatus()
  End Sub

  Private Sub ReturnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnInfo.Click
    lblReturn.Text = ReturnInfo.Text
    lblReturn.BackColor = ReturnInfo.BackColor
    AssignReturnStatus()
  End Sub

  Private Sub ReturnFiled_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnFiled.Click
    lblReturn.Text = ReturnFiled.Text
    lblReturn.BackColor = ReturnFiled.BackColor
    AssignReturnStatus()
  End Sub

  ''' <summary>
  ''' Hides all five group boxes, including grbBank, which none of the radio handlers here animate
  ''' back into view.
  ''' </summary>
  Private Sub HideGroupBox()
    grbIncome.Visible = False
    grbReturnDetails.Visible = False
    grbTax.Visible = False
    grbAuditReport.Visible = False
    grbBank.Visible = False
  End Sub

  ''' <summary>
  ''' The capital gain form is chosen by comparing strAY as text against fixed years, newest first.
  ''' For example, 2025-26 itself picks frmCapitalGain25, 2021-22 picks frmCapitalGain, and anything
  ''' lower picks frmCapitalGain19.
  ''' </summary>
  Private Sub PicCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicCG.Click
    If Check_LockAssessee() Then Exit Sub
    If intAssesseeNo <= 0 Then
      ShowMessage("Please Select Assessee from list after that click")
      Exit Sub
        End If

    If strAY >= "2026-27" Then
      frmCapitalGain26.Show()
      frmCapitalGain26.BringToFront()
    ElseIf strAY >= "2025-26" Then
            frmCapitalGain25.Show()
            frmCapitalGain25.BringToFront()

        ElseIf strAY >= "2021-22" Then
      frmCapitalGain.Show()
      frmCapitalGain.BringToFront()
    Else
      frmCapitalGain19.Show()
      frmCapitalGain19.BringToFront()
    End If

    ' This form is hidden only after the chosen capital gain form is shown, so one window is
    ' always visible.
    Me.Visible = False
  End Sub

  Private Sub picHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHP.Click

    If Check_LockAssessee() Then Exit Sub
    If intAssesseeNo <= 0 Then
      ShowMessage("Please Select Assessee from list after that click")
      Exit Sub
    End If
    frmHouseProperty.Show()
    frmHouseProperty.BringToFront()
    Me.Visible = False
  End Sub

  Private Sub PicBP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBP.Click

    If Check_LockAssessee() Then Exit Sub
    If intAssesseeNo <= 0 Then
      ShowMessage("Please Select Assessee from list after that click")
      Exit Sub

    End If
    ' For individuals, income from firm details is loaded before the business form opens, so that
    ' form sees the copied figures.
    If strAssesseeStatus = "Individual" Then
      Dim objCopysqlData As New clsCopySqlData
      objCopysqlData.LoadInComeFromFirmDetails()
    End If

    frmBusiness.Show()
    frmBusiness.BringToFront()
    Me.Visible = False
  End Sub

  Private Sub PicOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicOS.Click

    If Check_LockAssessee() Then Exit Sub
    If intAssesseeNo <= 0 Then
      ShowMessage("Please Select Assessee from list after that click")
      Exit Sub
    End If
    frmOtherSource.Show()
    frmOtherSource.BringToFront()
    Me.Visible = False
  End Sub

  ''' <summary>
  ''' View has no Enabled test. When the details form is already visible, it switches to View mode,
  ''' reloads, applies ViewControlColor and resets the Update and Add button images.
  ''' </summary>
  Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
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

    If OpenFlag = 0 Then
      intToptoBottom = False
      OpenHeight = 670
      OpenWidth = 620
      open.Enabled = False

      frmAssesseeDetails.lblUpdateFlag.Text = "View"
      frmAssesseeDetails.TopLevel = False
      frmAssesseeDetails.Parent = pnlAssesseeMaster
      pnlAssesseeMaster.Controls.Add(frmAssesseeDetails)
      openCtrl = pnlAssesseeMaster
      pnlAssesseeMaster.Location = New Point(430, 68)
      ' View makes the panel taller than Add, using the form height minus 110, before the same
      ' collapse to OpenWidth by 1.
      pnlAssesseeMaster.Height = Me.Height - 110
      pnlAssesseeMaster.Width = 620
      frmAssesseeDetails.TopLevel = False
      frmAssesseeDetails.Parent = pnlAssesseeMaster
      frmAssesseeDetails.FormBorderStyle = Windows.Forms.FormBorderStyle.None
      pnlAssesseeMaster.Controls.Add(frmAssesseeDetails)
      frmAssesseeDetails.Show()
      pnlAssesseeMaster.Visible = True
      frmAssesseeDetails.BringToFront()
      pnlAssesseeMaster.BringToFront()
      pnlAssesseeMaster.Size = New System.Drawing.Point(OpenWidth, 1)
      Dim intK As Integer = 0
      Do

        open.Enabled = True

        intK = intK + 1

      Loop Until intK > 50

      frmAssesseeDetails.Show()
      openCtrl.BringToFront()
      intToptoBottom = False
      intK = 0
      ' No password unmasking happens on this path, so View leaves the e-filing password masked on
      ' first opening.
      OpenFlag = 1
    End If
  End Sub

  ''' <summary>
  ''' Each button's hover highlight is handled by MouseHoverEvent with the hovered button as sender.
  ''' </summary>
  Private Sub btnAddAssessee_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddAssessee.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnView_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnUpdate_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnComputation_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnComputation.MouseHover
    MouseHoverEvent(sender)
  End Sub

  Private Sub btnCopyData_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyData.MouseHover
    MouseHoverEvent(sender)
  End Sub

  ''' <summary>
  ''' Add keeps its highlight on leave while the details form is in Add mode, and Update does the
  ''' same for Update mode. View has no leave handler here, so its look is reset only by the Add and
  ''' Update clicks.
  ''' </summary>
  Private Sub btnAddAssessee_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddAssessee.MouseLeave
    If frmAssesseeDetails.lblUpdateFlag.Text <> "Add" Then MouseLeaveEvent(sender)
  End Sub

  Private Sub btnUpdate_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.MouseLeave
    If frmAssesseeDetails.lblUpdateFlag.Text <> "Update" Then MouseLeaveEvent(sender)
  End Sub

End Class
