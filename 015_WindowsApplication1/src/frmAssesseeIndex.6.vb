' Part of the assessee index form that fills the on-screen assessee card from the database and
' runs a few small UI interactions. LoadAssesseeInfo reads the row for the shared intAssesseeNo,
' joined to its return work status for the chosen year. It copies the fields into text boxes, sets
' module-level values such as strAssesseeStatus, strResStatus and strGender, colours the return
' and audit labels, and sets the slab-rate and new-tax-regime controls. The None menu items clear
' a status label and then call AssignAuditFilledStatus or AssignReturnStatus. The search routine
' puts a LIKE query in the shared strSql before calling LoadAssesseeList, and Animate with the
' timer grows a control's height step by step.
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    Public Sub LoadAssesseeInfo()
        ' Any runtime error, such as an empty result making Rows(0) fail, jumps to ErrHandler, so
        ' the card can be left partly filled.
        On Error GoTo ErrHandler

        Call CloseForm()
        ' blnNewTaxRegime starts false on every load; only the tax-regime blocks below may set it
        ' true.
        blnNewTaxRegime = False
        ' The left join still returns the assessee row when no ReturnFile row exists for the year
        ' in cboAY; WorkStatus is then empty and the return label shows "Select". Single quotes in
        ' the year text are doubled so they stay inside the SQL string.
        strSql = " Select A.*,R.WorkStatus from AssesseeInfo A left join ReturnFile R on r.AY='" & Replace(cboAY.Text, "'", "''") & "' and R.AssesseeNo=" & intAssesseeNo.ToString & " where  A.AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssessee = GetTable(strSql)
        ' Column 1 is read by position, not by name, so it depends on the column order that A.*
        ' returns.
        txtPrefix.Text = dtAssessee.Rows(0)(1).ToString
        txtPAN.Text = dtAssessee.Rows(0)("PAN").ToString
        txtPANStatus.Text = dtAssessee.Rows(0)("Status").ToString
        strAssesseeStatus = txtPANStatus.Text

        ' Individuals get a narrower last-name box beside the first-name fields and a father-name
        ' field. Every other status gets a wide box moved left over the name area, an
        ' authorised-person field, and a date-of-incorporation caption.
        If strAssesseeStatus = "Individual" Then
            txtLastName.Location = New Point(371, 13)
            txtLastName.Size = New Point(199, 26)
            lblFatherName.Text = "Father Name"
            Label9.Text = "DOB"
            txtFatherName.Text = dtAssessee.Rows(0)("FatherName").ToString
        Else
            txtLastName.Location = New Point(132, 13)
            Label9.Text = "DOI"
            txtLastName.Size = New Point(438, 26)
            lblFatherName.Text = "Auth. Person"
            txtFatherName.Text = dtAssessee.Rows(0)("AuthName").ToString
            txtLastName.BringToFront()
        End If
        txtFirstName.Text = dtAssessee.Rows(0)("FirstName").ToString
        txtMiddleName.Text = dtAssessee.Rows(0)("MiddleName").ToString
        txtLastName.Text = dtAssessee.Rows(0)("LastName").ToString
        strAssesseeName = txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text

        txtDOB.Text = dtAssessee.Rows(0)("DOB").ToString
        ' The age and senior-citizen values are computed only when DOB parses as a date and the
        ' status is Individual. Otherwise all related labels and the tooltip are cleared.
        If IsDate(txtDOB.Text) = True And txtPANStatus.Text = "Individual" Then
            Call CheckSeniorCitizen(strAYLeft, txtDOB.Text)
            lblSenior.Text = labSeniorCitizen
            ' DateDiff by year counts only the change in year number, and one is subtracted.
            ' Example: DOB 15/06/1960 with strAYLeft "2024" gives 2024 - 1960 = 64, minus 1 = 63,
            ' whatever the day and month.
            Dim Age As Long = DateDiff(DateInterval.Year, CDate(txtDOB.Text), CDate("01/04/" & strAYLeft)) - 1
            ToolTip1.SetToolTip(txtDOB, "As on 01/04/" & New String(strAYLeft.ToCharArray()) & " Age is " & Age.ToString)
            lblDOB.Text = Age.ToString
        Else
            lblSenior.Text = ""
            labSeniorCitizen = ""
            lblDOB.Text = ""
            ToolTip1.SetToolTip(txtDOB, "")
        End If

        txtGender.Text = dtAssessee.Rows(0)("Sex").ToString
        strGender = txtGender.Text
        txtDistrict.Text = dtAssessee.Rows(0)("PADistrict").ToString
        txtPin.Text = dtAssessee.Rows(0)("PAPin").ToString
        txtFileNo.Text = dtAssessee.Rows(0)("File_No").ToString
        txtMobileNo.Text = dtAssessee.Rows(0)("PAMobileNo").ToString
        txtResStatus.Text = dtAssessee.Rows(0)("ResidentialStatus").ToString
        txtEfiligpwd.Text = dtAssessee.Rows(0)("eFilePwd").ToString
        strResStatus = txtResStatus.Text
        ' Builds the lower-cased PAN followed by the DOB with slashes removed. Example: PAN
        ' ABCDE1234F and DOB 15/06/1960 give abcde1234f15061960.
        txtPANDOB.Text = LCase(dtAssessee.Rows(0)("PAN").ToString) & Replace(dtAssessee.Rows(0)("DOB").ToString, "/", "")
        txtAssesseeGroup.Text = dtAssessee.Rows(0)("Assessee_Group").ToString
        ' STD code and number are joined by a hyphen, so a record with neither stored shows just
        ' "-".
        txtPhone.Text = dtAssessee.Rows(0)("PASTDCode").ToString + "-" + dtAssessee.Rows(0)("PAPhone").ToString
        txtEmail.Text = dtAssessee.Rows(0)("eFileMail").ToString
        txtOfficeName.Text = dtAssessee.Rows(0)("OfficeName").ToString
        txtDSCValid.Text = dtAssessee.Rows(0)("DSCValid").ToString
        txtCity.Text = dtAssessee.Rows(0)("PATown").ToString
        txtAadharNo.Text = dtAssessee.Rows(0)("AadharNo").ToString
        txtMobAadharLink.Text = dtAssessee.Rows(0)("RAMobile").ToString
        ' The handler is detached while Checked is set from the stored value, so loading does not
        ' run chkAAdharlink_CheckedChanged. It is attached again right after.
        RemoveHandler chkAAdharlink.CheckedChanged, AddressOf chkAAdharlink_CheckedChanged
        If dtAssessee.Rows(0)("AadharLinkStatus").ToString = "True" Then
            chkAAdharlink.Checked = True
        Else
            chkAAdharlink.Checked = False
        End If
        AddHandler chkAAdharlink.CheckedChanged, AddressOf chkAAdharlink_CheckedChanged

        Dim strVal As String
        If dtAssessee.Rows(0)("WorkStatus").ToString <> "" Then
            lblReturn.Text = dtAssessee.Rows(0)("WorkStatus").ToString
            strVal = lblReturn.Text
            ' Each known work status maps to a background colour. A status not listed leaves
            ' clColour at whatever it last held, and the label takes that colour.
            Select Case strVal
                Case "To be checked"
                    clColour = ColorTranslator.FromHtml("#FFFFC0")
                Case "Finalised"
                    clColour = ColorTranslator.FromHtml("#C0FFC0")
                Case "Changes Required"
                    clColour = ColorTranslator.FromHtml("#9DBDFF")
                Case "Information awaited"
                    clColour = ColorTranslator.FromHtml("#C0FFFF")
                Case "To be Revised"
                    clColour = ColorTranslator.FromHtml("#D1A4FF")
                Case "Return Filed"
                    clColour = ColorTranslator.FromHtml("#006400")
                Case "e-Return Filed"
                    clColour = ColorTranslator.FromHtml("#F7DE9F")
                Case "Not Filed"
                    clColour = ColorTranslator.FromHtml("#8000FF")
                Case "Return Filed Processed"
                    clColour = Color.LightGreen
                Case "Pending for e-Verification", "Pending for e-verification"
                    clColour = Color.LightPink
                Case "Processed with demand due"
                    clColour = Color.LightCoral
                Case "Processed with refund due"
                    clColour = Color.LightSkyBlue
            End Select
            lblReturn.BackColor = clColour
        Else
            lblReturn.BackColor = Color.Transparent
            lblReturn.Text = "Select"
        End If

        '==============audit status===================
        strSql = "Select AuditStatus from AuditReportFiled where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        lblAuditReport.Text = GetSqlvalue(strSql, Nothing).ToString

        ' An empty audit status shows "Select" on a transparent label. Otherwise the status picks
        ' a colour from a list like the return list, plus a "Report Printed" entry.
        If lblAuditReport.Text <> "" Then
            strVal = lblAuditReport.Text
            Select Case strVal
                Case "To be checked"
                    clColour = ColorTranslator.FromHtml("#FFFFC0")
                Case "Finalised"
                    clColour = ColorTranslator.FromHtml("#C0FFC0")
                Case "Changes Required"
                    clColour = ColorTranslator.FromHtml("#9DBDFF")
                Case "Information awaited"
                    clColour = ColorTranslator.FromHtml("#C0FFFF")
                Case "To be Revised"
                    clColour = ColorTranslator.FromHtml("#D1A4FF")
                Case "Return Filed"
                    clColour = ColorTranslator.FromHtml("#006400")
                Case "e-Return Filed"
                    clColour = ColorTranslator.FromHtml("#F7DE9F")
                Case "Not Filed"
                    clColour = ColorTranslator.FromHtml("#8000FF")
                Case "Report Printed"
                    clColour = ColorTranslator.FromHtml("#FFA07A")
            End Select
            lblAuditReport.BackColor = clColour
        Else
            lblAuditReport.BackColor = Color.Transparent
            lblAuditReport.Text = "Select"
        End If

        '=============Slab Rate===================
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
            chkSlabRate.Visible = True
            chk30.Visible = True
            chkMMR.Visible = True
            Label43.Visible = True
            txtStickyNote.Visible = False
        ElseIf strAssesseeStatus = "AOP" Then
            chkSlabRate.Visible = False
            chk30.Visible = False
            chkMMR.Visible = True
            Label43.Visible = True
            txtStickyNote.Visible = False

        Else
            chkSlabRate.Visible = False
            chk30.Visible = False
            chkMMR.Visible = False
            Label43.Visible = False
            txtStickyNote.Visible = True
        End If
        '==================================New Tax Regime===========================================
        '--------------------------------------AY2024-25---------------------------------------
        If strAY >= "2024-25" And strAssesseeStatus.Contains("Firm") Or strAssesseeStatus.Contains("Company") Or strAssesseeStatus.Contains("Local Authority") Then
            chkNewTaxRegime.Checked = False
            blnNewTaxRegime = False
            RaiseNewTaxRegimeChanged()
        End If
        ' Years are compared as strings, which orders "YYYY-YY" values correctly; for example
        ' "2025-26" is at least "2024-25" because '5' beats '4'. With strNotsetNewTaxRegime
        ' "False", eligible statuses default to the new regime.
        If strAY >= "2024-25" And strNotsetNewTaxRegime = "False" Then
            If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person" Or strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Then
                Dim objNewRegimeInc As New clsNewRegimeInc
                objNewRegimeInc.VisibleNewRegimeText("AssesseeIndex")
                ' The handler is detached so the programmatic Checked changes below do not fire
                ' chkNewTaxRegime_CheckedChanged. It is attached again only on this eligible path.
                RemoveHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged
                chkNewTaxRegime.Checked = True
                Dim drNewTaxRegime As DataRow()
                If dtNewTaxRegime.Rows.Count > 0 Then
                    ' Only the first saved row matching this assessee and year is used.
                    ' "NewRegime" keeps the box ticked; any other value unticks it. With no saved
                    ' row, the default ticked state stays.
                    drNewTaxRegime = dtNewTaxRegime.Select("AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'")
                    If drNewTaxRegime.Length > 0 Then
                        If drNewTaxRegime(0).Item("TaxRegimeApp").ToString = "NewRegime" Then
                            chkNewTaxRegime.Checked = True
                            blnNewTaxRegime = True
                        Else
                            chkNewTaxRegime.Checked = False
                            blnNewTaxRegime = False
                        End If
                    End If
                End If

                AddHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged
            Else
                ' Ineligible statuses get a hidden checkbox with its handler left detached, and
                ' blnNewTaxRegime stays false.
                RemoveHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged
                chkNewTaxRegime.Visible = False
                blnNewTaxRegime = False
            End If
            ' Listeners are told about the regime state only for eligible statuses, after the
            ' handler is attached again.
            If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person" Or strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Then
                RaiseNewTaxRegimeChanged()
            End If
            '-------------------------------------AY 2024-25 End------------------------------------
        Else
            ' When strNotsetNewTaxRegime is "True", eligible statuses default to unticked, and a
            ' saved "NewRegime" row is still needed to tick the box.
            If strAY >= "2024-25" And strNotsetNewTaxRegime = "True" Then
                If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person" Then
                    Dim objNewRegimeInc As New clsNewRegimeInc
                    objNewRegimeInc.VisibleNewRegimeText("AssesseeIndex")
                    RemoveHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged
                    chkNewTaxRegime.Checked = False
                    Dim drNewTaxRegime As DataRow()
                    If dtNewTaxRegime.Rows.Count > 0 Then
                        drNewTaxRegime = dtNewTaxRegime.Select("AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'")
                        If drNewTaxRegime.Length > 0 Then
                            If drNewTaxRegime(0).Item("TaxRegimeApp").ToString = "NewRegime" Then
                                chkNewTaxRegime.Checked = True
                                blnNewTaxRegime = True
                            Else
                                chkNewTaxRegime.Checked = False
                                blnNewTaxRegime = False
                            End If
                        End If
                    End If
                    AddHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged
                Else
                    RemoveHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged
                    chkNewTaxRegime.Visible = False
                    blnNewTaxRegime = False
                End If
            Else
                ' From 2021-22 on, and for later years whose strNotsetNewTaxRegime is neither
                ' "True" nor "False", only Individual, HUF and co-operative statuses get the box,
                ' defaulting to unticked. No change notification is raised on this path, and years
                ' before 2021-22 leave the regime controls untouched.
                If strAY >= "2021-22" Then
                    If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Then
                        Dim objNewRegimeInc As New clsNewRegimeInc
                        objNewRegimeInc.VisibleNewRegimeText("AssesseeIndex")
                        RemoveHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged
                        chkNewTaxRegime.Checked = False
                        Dim drNewTaxRegime As DataRow()
                        If dtNewTaxRegime.Rows.Count > 0 Then
                            drNewTaxRegime = dtNewTaxRegime.Select("AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'")
                            If drNewTaxRegime.Length > 0 Then
                                If drNewTaxRegime(0).Item("TaxRegimeApp").ToString = "NewRegime" Then
                                    chkNewTaxRegime.Checked = True
                                    blnNewTaxRegime = True
                                Else
                                    chkNewTaxRegime.Checked = False
                                    blnNewTaxRegime = False
                                End If
                            End If
                        End If
                        AddHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged
                    Else
                        RemoveHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged
                        chkNewTaxRegime.Visible = False
                        blnNewTaxRegime = False
                    End If
                End If
            End If
        End If


        ' Resets the advance-tax flag on each load and turns on owner drawing for the assessee
        ' list.
        blnAdvTaxCalc = False
        lstAssessee.OwnerDraw = True
        Exit Sub
ErrHandler:
        ' The procedure name is passed to the logger so the error report shows where the failure
        ' happened.
        Dim strProcName As String = "ThenfrmAssesseeIndex - LoadAssesseeInfo()"
        Call ClsError.LogError(strProcName)
        Call ClsError.ReportErrors()
    End Sub

    Private Sub btnAuditStatus_Click(sender As Object, e As EventArgs) Handles btnAuditStatus.Click
        ' The status menu pops up just below the cursor and shifted left of it.
        mnuAuditReport.Show(Cursor.Position.X - 170, Cursor.Position.Y + 10)
        mnuAuditReport.Visible = True
    End Sub

    Private Sub btnReturn_Click(sender As Object, e As EventArgs) Handles btnReturn.Click
        mnuReturn.Show(Cursor.Position.X - 180, Cursor.Position.Y + 10)
        mnuReturn.Visible = True
    End Sub

    Private Sub AuditNone_Click(sender As Object, e As EventArgs) Handles AuditNone.Click
        ' Clears the audit label locally, then calls AssignAuditFilledStatus, which works from
        ' that cleared value.
        lblAuditReport.Text = ""
        lblAuditReport.BackColor = Color.Transparent
        Call AssignAuditFilledStatus()
    End Sub

    Private Sub ReturnNone_Click(sender As Object, e As EventArgs) Handles ReturnNone.Click
        ' Clears the return label, then calls AssignReturnStatus with the empty text.
        lblReturn.Text = ""
        lblReturn.BackColor = Color.Transparent
        Call AssignReturnStatus()
    End Sub

    ''' <summary>
    ''' Starts the control one pixel high at the given location and width, then grows it toward hei.
    ''' Change_size adds 7 pixels per call, so the target is reached in steps and can be passed by
    ''' up to 6 pixels. Example: hei 100 goes 99 then 106.
    ''' </summary>
    Public Sub Animate(ByRef ct As Control, ByVal hei As Integer, ByVal wid As Integer, ByVal loc1 As Integer, ByVal loc2 As Integer)
        'TO MAKE ANIMATION
        intToptoBottom2 = False 'TRUE ARGUEMENT IS PASSED WHEN WE WANT TO DO ANIMATION FROM TOP
        ctrlHeight = hei
        ctrlWidth = wid
        timAnimation.Enabled = False
        ctrl1 = ct
        ctrl1.Visible = True
        ctrl1.Location = New Point(loc1, loc2)
        ctrl1.Size = New Point(wid, 1)
        ctrl1.Show()

        Dim i As Integer
        ' The Tick handler is called 21 times in a row here, at most 147 pixels of growth. The
        ' timer is left enabled, so later real ticks keep growing a taller control until it
        ' reaches ctrlHeight.
        For i = 0 To 20
            timAnimation.Enabled = True
            timAnimation_Tick(Nothing, Nothing)
        Next
        intToptoBottom = False
        i = 0
    End Sub

    Private Sub timAnimation_Tick(sender As Object, e As EventArgs) Handles timAnimation.Tick

        ' Growth happens only while the form is shown. A hidden form stops the timer, so no
        ' further ticks resize ctrl1.
        If Me.Visible = True Then
            Call Change_size(7)
        Else
            timAnimation.Stop()
            Exit Sub
        End If
    End Sub

    Public Sub Change_size(ByVal speed As Integer)
        ' Height is added only while ctrl1 is still shorter than ctrlHeight. intToptoBottom counts
        ' each call.
        If intToptoBottom2 < 50 Then
            If ctrl1.Height < ctrlHeight Then
                ctrl1.Height = ctrl1.Height + speed
            End If
            intToptoBottom = intToptoBottom + 1
        End If
    End Sub

    Private Sub picSalary_MouseHover(sender As Object, e As EventArgs) Handles picSalary.MouseHover
        pnl1.BackgroundImage = pnlViolet.BackgroundImage
    End Sub

    Private Sub picSalary_MouseLeave(sender As Object, e As EventArgs) Handles picSalary.MouseLeave
        ' On leaving the salary icon, the panel keeps its highlight only when the Salary head is
        ' ticked on frmIncomeHead. Otherwise its background is removed.
        If frmIncomeHead.chkSalary.Checked = True Then
            IncomeHeadBackground(pnl1)
        Else
            pnl1.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub picNext_Click(sender As Object, e As EventArgs) Handles picNext.Click
        ' Toggles between the two button groups, each time setting the size and place of the group
        ' being shown. If neither group is visible, nothing changes.
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            grbNormal.Visible = True
            grbNormal.Size = New Size(1346, 131)
        ElseIf grbNormal.Visible = True Then
            grbNormal.Visible = False
            grbCrtl.Visible = True
            grbCrtl.Location = New Point(48, 670)
            grbCrtl.Size = New Size(1000, 69)
        End If

    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter starts a search only when a search field has been chosen in cboSearch.
            If cboSearch.Text <> Nothing Then
                PicSearch_Click(sender, e)
            End If
        End If

    End Sub

    Public Sub AssesseeSearchBy()
        Dim strSearchBy As String = String.Empty
        ' Maps each combo caption to an AssesseeInfo column. MICR Code and IFSC Code leave the
        ' column name empty.
        If cboSearch.Text = "Name" Then strSearchBy = "AssesseeName"
        If cboSearch.Text = "PAN" Then strSearchBy = "PAN"
        If cboSearch.Text = "File No." Then strSearchBy = "File_No"
        If cboSearch.Text = "Mobile No" Then strSearchBy = "PAMobileNo"
        If cboSearch.Text = "MICR Code" Then strSearchBy = ""
        If cboSearch.Text = "IFSC Code" Then strSearchBy = ""

        Dim strText As String
        lstAssessee.Items.Clear()
        ' Wraps the text in % for a substring match and doubles single quotes. Example: O'Neil
        ' becomes %O''Neil%.
        strText = "%" & Replace(txtSearch.Text, "'", "''") & "%"
        strText = strText.ToString
        ' The query is stored in the shared strSql, which LoadAssesseeList, taking no arguments,
        ' is called right after.
        strSql = "select * from AssesseeInfo where " & strSearchBy.Trim & " like '" & strText & "'"
        LoadAssesseeList()
    End Sub
End Class
