' Loads the selected assessee's record and the assessment-year data that drive the index screen.
' LoadAssesseeInfo fills the header fields, the return and audit status labels, the trust rate
' options and the new-regime checkbox. LoadIncomeHead highlights income-head panels with the image
' held by pnlViolet. Both read shared fields such as intAssesseeNo, strAY and strFinancialYear and
' leave results in shared tables and strings. Status menus, the two spread grids and a
' timer-driven grow animation are wired here, and status changes are saved through
' AssignReturnStatus, AssignAuditFilledStatus, SaveAuditDetails and clsReturnFileDetails.
Imports System.IO
Imports System.Web
Imports ITLibrary
Imports BriteRex.API21
Imports RestSharp
Imports Newtonsoft.Json
Imports WebDriver

Imports excel = Microsoft.Office.Interop.Excel    'add .net (Microsoft Excel 14.0 Object Library) refrence in Com Tab
Imports System.Net.Mail
Imports System.Web.Mail
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports System.Management
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears every checkbox and panel image first, so flags from the previously shown assessee
    ''' cannot linger, then sets them again from the IncomeHeads row. Any head marked 1 disables
    ''' btnCopyData and turns it violet, so copying stays enabled only when no head is recorded for
    ''' the assessee and year.
    ''' </summary>
    Private Sub LoadIncomeHead()
        btnCopyData.Enabled = True
        btnCopyData.ForeColor = Color.Black
        dtIncomeHead = New DataTable
        StrSql = "select * from IncomeHeads where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & MySqlHelper.EscapeString(strAY) & "'"
        dtIncomeHead = GetTable(StrSql)
        frmIncomeHead.Visible = False
        frmIncomeHead.chkBP.Checked = False
        frmIncomeHead.chkCG.Checked = False
        frmIncomeHead.chkHP.Checked = False
        frmIncomeHead.chkOS.Checked = False
        frmIncomeHead.chkSalary.Checked = False
        pnl1.BackgroundImage = Nothing
        pnl2.BackgroundImage = Nothing
        pnl3.BackgroundImage = Nothing
        pnl4.BackgroundImage = Nothing
        pnl5.BackgroundImage = Nothing
        pnl6.BackgroundImage = Nothing

        ' Only the first matching row is read. With no row, all heads stay unchecked and the copy
        ' button stays enabled.
        If dtIncomeHead.Rows.Count > 0 Then

            ' Val of the text form turns an empty or null column into 0, so such heads count as
            ' not selected. For example, "1" becomes 1 and is marked, while "0" or an empty value
            ' is skipped.
            If Val(dtIncomeHead.Rows(0).Item("Sal").ToString) = 1 Then
                frmIncomeHead.chkSalary.Checked = True
                Call IncomeHeadBackground(pnl1)
                btnCopyData.Enabled = False
                btnCopyData.ForeColor = Color.Violet
            End If
            If Val(dtIncomeHead.Rows(0).Item("HP").ToString) = 1 Then
                frmIncomeHead.chkHP.Checked = True
                Call IncomeHeadBackground(pnl2)
                btnCopyData.Enabled = False
                btnCopyData.ForeColor = Color.Violet
            End If
            If Val(dtIncomeHead.Rows(0).Item("BP").ToString) = 1 Then
                frmIncomeHead.chkBP.Checked = True
                Call IncomeHeadBackground(pnl3)
                btnCopyData.Enabled = False
                btnCopyData.ForeColor = Color.Violet
            End If
            If Val(dtIncomeHead.Rows(0).Item("CG").ToString) = 1 Then
                frmIncomeHead.chkCG.Checked = True
                Call IncomeHeadBackground(pnl4)
                btnCopyData.Enabled = False
                btnCopyData.ForeColor = Color.Violet
            End If

            If Val(dtIncomeHead.Rows(0).Item("OS").ToString) = 1 Then
                frmIncomeHead.chkOS.Checked = True
                Call IncomeHeadBackground(pnl5)
                btnCopyData.Enabled = False
                btnCopyData.ForeColor = Color.Violet
            End If

        Else
            btnCopyData.Enabled = True
            btnCopyData.ForeColor = Color.Black

        End If
        ' Val yields a Double, and False compares as 0, so any nonzero agricultural income such as
        ' 25000 highlights pnl6. This line needs dtTaxDetails to already hold a row.
        If Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString) <> False Then
            Call IncomeHeadBackground(pnl6)
        End If

        ' pnl7 shows whether a balance sheet exists for the financial year. The table depends on
        ' status: Individual and HUF, the three company kinds, and every other status falls
        ' through to FinBSFirm.
        pnl7.BackgroundImage = Nothing
        Select Case txtPANStatus.Text
            Case "Individual", "HUF"
                StrSql = "Select count(*) as Total From FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & MySqlHelper.EscapeString(strFinancialYear) & "'"
                If Val(GetSqlvalue(StrSql).ToString) > 0 Then
                    Call IncomeHeadBackground(pnl7)
                End If
            Case "Private Company", "Public Company", "Foreign Company"
                StrSql = "Select  count(*) as Total From FinBSCompany where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & MySqlHelper.EscapeString(strFinancialYear) & "'"
                If Val(GetSqlvalue(StrSql).ToString) > 0 Then
                    Call IncomeHeadBackground(pnl7)
                End If
            Case Else
                StrSql = "Select  count(*) as Total From FinBSFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & MySqlHelper.EscapeString(strFinancialYear) & "'"
                If Val(GetSqlvalue(StrSql).ToString) > 0 Then
                    Call IncomeHeadBackground(pnl7)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Copies the image reference from pnlViolet, so changing that panel's image changes every
    ''' highlight set through here.
    ''' </summary>
    Private Sub IncomeHeadBackground(ByVal pnl As Panel)
        pnl.BackgroundImage = Me.pnlViolet.BackgroundImage
    End Sub
    ''' <summary>
    ''' Any failure jumps to the logging label and skips the rest. An assessee number with no
    ''' AssesseeInfo row fails at the first Rows(0). blnNewTaxRegime starts False, so only a
    ''' matching NewRegime row sets it.
    ''' </summary>
    Public Sub LoadAssesseeInfo()
        On Error GoTo ThenfrmAssesseeIndex

        CloseForm()
        blnNewTaxRegime = False

        ' The left join keeps the assessee row even when ReturnFile has nothing for the chosen
        ' year. WorkStatus then comes back empty and the label later shows "Select". This query
        ' reads cboAY.Text, while the later queries use strAY.
        StrSql = " Select A.*,R.WorkStatus from AssesseeInfo A left join ReturnFile R on r.AY='" & MySqlHelper.EscapeString(cboAY.Text) & "'" & " and R.AssesseeNo=" & intAssesseeNo.ToString & " where  A.AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssessee = GetTable(StrSql)

        ' Reads by position, the second column of AssesseeInfo, rather than by name.
        txtPrefix.Text = dtAssessee.Rows(0).Item(1).ToString
        txtPAN.Text = dtAssessee.Rows(0).Item("PAN").ToString
        txtPANStatus.Text = dtAssessee.Rows(0).Item("Status").ToString
        strAssesseeStatus = txtPANStatus.Text
        ' Individuals keep a narrow last-name box beside the first and middle names. Other
        ' statuses widen it across the name area and bring it to the front, and the labels switch
        ' to DOI and the authorised person.
        If strAssesseeStatus = "Individual" Then
            txtLastName.Location = New Point(344, 13)
            txtLastName.Size = New Point(152, 22)
            lblFatherName.Text = "Father Name"
            Label9.Text = "DOB"
            txtFatherName.Text = dtAssessee.Rows(0).Item("FatherName").ToString
        Else
            txtLastName.Location = New Point(121, 13)
            Label9.Text = "DOI"
            txtLastName.Size = New Point(375, 22)
            lblFatherName.Text = "Auth. Person"
            txtFatherName.Text = dtAssessee.Rows(0).Item("AuthName").ToString
            txtLastName.BringToFront()

        End If
        txtFirstName.Text = dtAssessee.Rows(0).Item("FirstName").ToString
        txtMiddleName.Text = dtAssessee.Rows(0).Item("MiddleName").ToString
        txtLastName.Text = dtAssessee.Rows(0).Item("LastName").ToString

        strAssesseeName = txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text

        txtDOB.Text = dtAssessee.Rows(0).Item("DOB").ToString
        Dim age As Long
        ' Age is computed only for an Individual with a parseable date. DateDiff counts year
        ' boundaries and one is subtracted: for DOB 15/08/1960 and strAYLeft 2021 it gives 61 - 1
        ' = 60. lblSenior shows whatever labSeniorCitizen holds after CheckSeniorCitizen runs.
        If IsDate(txtDOB.Text) = True And txtPANStatus.Text = "Individual" Then
            Call CheckSeniorCitizen(strAYLeft, txtDOB.Text)
            lblSenior.Text = labSeniorCitizen
            age = DateDiff(DateInterval.Year, CDate(txtDOB.Text), CDate("01/04/" & strAYLeft)) - 1
            ToolTip1.SetToolTip(txtDOB, "As on 01/04/" & strAYLeft.ToCharArray & " Age is " & age.ToString)
            lblDOB.Text = age.ToString
        Else
            lblSenior.Text = ""
            labSeniorCitizen = ""
            lblDOB.Text = ""
            ToolTip1.SetToolTip(txtDOB, "")
        End If
        txtGender.Text = dtAssessee.Rows(0).Item("Sex").ToString
        strGender = txtGender.Text
        txtDistrict.Text = dtAssessee.Rows(0).Item("PADistrict").ToString
        txtPin.Text = dtAssessee.Rows(0).Item("PAPin").ToString
        txtFileNo.Text = dtAssessee.Rows(0).Item("File_No").ToString
        txtMobileNo.Text = dtAssessee.Rows(0).Item("PAMobileNo").ToString
        txtResStatus.Text = dtAssessee.Rows(0).Item("ResidentialStatus").ToString
        txtEfiligpwd.Text = dtAssessee.Rows(0).Item("eFilePwd").ToString

        strResStatus = txtResStatus.Text
        ' Joins the lowercased PAN with the DOB stripped of slashes. For example, PAN ABCDE1234F
        ' and DOB 01/02/1990 give abcde1234f01021990.
        txtPANDOB.Text = (LCase(dtAssessee.Rows(0).Item("PAN").ToString)) & Replace(dtAssessee.Rows(0).Item("DOB").ToString, "/", "")
        txtAssesseeGroup.Text = dtAssessee.Rows(0).Item("Assessee_Group").ToString
        txtPhone.Text = dtAssessee.Rows(0).Item("PASTDCode").ToString & "-" & dtAssessee.Rows(0).Item("PAPhone").ToString
        txtEmail.Text = dtAssessee.Rows(0).Item("eFileMail").ToString
        txtOfficeName.Text = dtAssessee.Rows(0).Item("OfficeName").ToString
        txtDSCValid.Text = dtAssessee.Rows(0).Item("DSCValid").ToString
        txtCity.Text = dtAssessee.Rows(0).Item("PATown").ToString
        txtAadharNo.Text = dtAssessee.Rows(0).Item("AadharNo").ToString
        txtMobAadharLink.Text = dtAssessee.Rows(0).Item("RAMobile").ToString
        ' The handler is detached while Checked is set, so loading does not run
        ' chkAAdharlink_CheckedChanged as though the user had clicked. Only the exact text "True"
        ' checks the box.
        RemoveHandler chkAAdharlink.CheckedChanged, AddressOf chkAAdharlink_CheckedChanged
        If dtAssessee.Rows(0).Item("AadharLinkStatus").ToString = "True" Then
            chkAAdharlink.Checked = True
        Else
            chkAAdharlink.Checked = False
        End If
        AddHandler chkAAdharlink.CheckedChanged, AddressOf chkAAdharlink_CheckedChanged

        If dtAssessee.Rows(0).Item("WorkStatus").ToString <> "" Then
            lblReturn.Text = dtAssessee.Rows(0).Item("WorkStatus").ToString

            ' Maps the status text to a background colour. Text not listed here leaves clColour at
            ' whatever value it last held.
            Select Case lblReturn.Text
                Case "To be checked" : clColour = ColorTranslator.FromHtml("#FFFFC0")
                Case "Finalised" : clColour = ColorTranslator.FromHtml("#C0FFC0")
                Case "Changes Required" : clColour = ColorTranslator.FromHtml("#9DBDFF")
                Case "Information awaited" : clColour = ColorTranslator.FromHtml("#C0FFFF")
                Case "To be Revised" : clColour = ColorTranslator.FromHtml("#D1A4FF")
                Case "Return Filed" : clColour = ColorTranslator.FromHtml("#006400")
                Case "e-Return Filed" : clColour = ColorTranslator.FromHtml("#F7DE9F")
                Case "Not Filed" : clColour = ColorTranslator.FromHtml("#8000FF")

            End Select
            lblReturn.BackColor = clColour
        Else
            lblReturn.BackColor = Color.Transparent
            lblReturn.Text = "Select"
        End If

        ' Audit status uses the same colour mapping plus "Report Printed". An empty result resets
        ' the label to "Select" with a transparent back colour.
        StrSql = "Select AuditStatus from AuditReportFiled where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & MySqlHelper.EscapeString(strAY) & "'"
        lblAuditReport.Text = GetSqlvalue(StrSql).ToString
        If lblAuditReport.Text <> "" Then
            Select Case lblAuditReport.Text
                Case "To be checked" : clColour = ColorTranslator.FromHtml("#FFFFC0")
                Case "Finalised" : clColour = ColorTranslator.FromHtml("#C0FFC0")
                Case "Changes Required" : clColour = ColorTranslator.FromHtml("#9DBDFF")
                Case "Information awaited" : clColour = ColorTranslator.FromHtml("#C0FFFF")
                Case "To be Revised" : clColour = ColorTranslator.FromHtml("#D1A4FF")
                Case "Return Filed" : clColour = ColorTranslator.FromHtml("#006400")
                Case "e-Return Filed" : clColour = ColorTranslator.FromHtml("#F7DE9F")
                Case "Not Filed" : clColour = ColorTranslator.FromHtml("#8000FF")
                Case "Report Printed" : clColour = ColorTranslator.FromHtml("#FFA07A")

            End Select
            lblAuditReport.BackColor = clColour
        Else
            lblAuditReport.BackColor = Color.Transparent
            lblAuditReport.Text = "Select"
        End If

        ' Trust and society statuses show the slab, chk30 and MMR options. Plain AOP shows only
        ' MMR. All other statuses hide these options and show the sticky note in their place.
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

        ' Compares year strings character by character. This orders correctly because the format
        ' is fixed as YYYY-YY, so "2022-23" >= "2021-22" is True and "2020-21" is False. For
        ' earlier years the regime checkbox is left untouched.
        If strAY >= "2021-22" Then
            If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Then

                ' For eligible statuses the checkbox is filled from the cached dtNewTaxRegime rows
                ' for this assessee and year. The handler is detached meanwhile so the load does
                ' not act as a user change. With no matching row the box stays unchecked.
                Dim objNewRegimeInfo As New clsNewRegimeInc
                objNewRegimeInfo.VisibleNewRegimeText("AssesseeIndex")

                RemoveHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged
                chkNewTaxRegime.Checked = False
                If dtNewTaxRegime.Rows.Count > 0 Then
                    Dim drow() As DataRow
                    drow = dtNewTaxRegime.Select("AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'")
                    If drow.Length > 0 Then
                        If drow(0).Item("TaxRegimeApp").ToString = "NewRegime" Then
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

                ' For other statuses the box is hidden and its handler is left detached.
                RemoveHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged
                chkNewTaxRegime.Visible = False
                blnNewTaxRegime = False
            End If
        End If

        ' Reached only on success; the error path does not clear blnAdvTaxCalc.
        blnAdvTaxCalc = False
        Exit Sub
' Logs the failing routine's name, then reports the collected errors.
ThenfrmAssesseeIndex:
        Call ClsError.LogError("ThenfrmAssesseeIndex - LoadAssesseeInfo()")
        Call ClsError.ReportErrors()
    End Sub

    Private Sub btnAuditStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuditStatus.Click
        ' Pops the audit status menu near the cursor, 170 px to its left and 10 px below.
        mnuAuditReport.Show(System.Windows.Forms.Cursor.Position.X - 170, System.Windows.Forms.Cursor.Position.Y + 10)
        mnuAuditReport.Visible = True
    End Sub

    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        ' Same pop-up for the return status menu, offset 180 px left.
        mnuReturn.Show(System.Windows.Forms.Cursor.Position.X - 180, System.Windows.Forms.Cursor.Position.Y + 10)
        mnuReturn.Visible = True
    End Sub

    ''' <summary>
    ''' Clears the audit status to empty text rather than "Select", then saves it through
    ''' AssignAuditFilledStatus.
    ''' </summary>
    Private Sub AuditNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditNone.Click
        lblAuditReport.Text = ""
        lblAuditReport.BackColor = Color.Transparent
        Call AssignAuditFilledStatus()
    End Sub

    ''' <summary>
    ''' Clears the return status the same way and saves it through AssignReturnStatus.
    ''' </summary>
    Private Sub ReturnNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnNone.Click
        lblReturn.Text = ""
        lblReturn.BackColor = Color.Transparent
        Call AssignReturnStatus()
    End Sub

    ''' <summary>
    ''' Collapses the control to 1 px high at the given location, then grows it by calling the tick
    ''' handler 21 times in a row. Each call adds 7 px until the height reaches at least hei. For
    ''' hei 100, the heights run 1, 8, …, 99, then 106, so the target can be overshot by up to 6 px.
    ''' </summary>
    Public Sub Animate(ByRef ct As Control, ByVal hei As Integer, ByVal wid As Integer, ByVal loc1 As Integer, ByVal loc2 As Integer)

        intToptoBottom2 = False
        ctrlHeight = hei
        ctrlWidth = wid
        timAnimation.Enabled = False
        ctrl1 = ct
        ctrl1.Visible = True
        ctrl1.Location = New Point(loc1, loc2)

        ctrl1.Size = New Point(wid, 1)

        ctrl1.Show()
        Dim i As Integer
        ' These direct calls can add at most 147 px. The timer is left enabled, so later ticks
        ' keep growing a taller control while the form is visible.
        For i = 0 To 20
            timAnimation.Enabled = True
            timAnimation_Tick(Nothing, Nothing)

        Next
        intToptoBottom = False
        i = 0

    End Sub

    ''' <summary>
    ''' Stops the timer once the form is hidden, so no resizing happens on an invisible form.
    ''' </summary>
    Private Sub timAnimation_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timAnimation.Tick
        If Me.Visible = True Then
            Change_size(7)
        Else

            timAnimation.Stop()
        End If

    End Sub

    ''' <summary>
    ''' Adds speed pixels per call while the height is below ctrlHeight and counts each call in
    ''' intToptoBottom.
    ''' </summary>
    Public Sub Change_size(ByVal speed As Integer)

        If intToptoBottom2 < 50 Then

            If ctrl1.Height < ctrlHeight Then
                ctrl1.Height = ctrl1.Height + speed

            End If
            intToptoBottom = intToptoBottom + 1

        End If

    End Sub

    ''' <summary>
    ''' Hover highlights the salary panel. On leave, the highlight stays only if chkSalary is
    ''' checked.
    ''' </summary>
    Private Sub picSalary_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSalary.MouseHover

        pnl1.BackgroundImage = Me.pnlViolet.BackgroundImage
    End Sub

    Private Sub picSalary_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSalary.MouseLeave
        If frmIncomeHead.chkSalary.Checked = True Then
            Call IncomeHeadBackground(pnl1)
        Else
            pnl1.BackgroundImage = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Swaps between the two group boxes. grbCrtl is repositioned and resized each time it is
    ''' shown. If neither box is visible, nothing changes.
    ''' </summary>
    Private Sub picNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNext.Click
        If Me.grbCrtl.Visible = True Then
            Me.grbCrtl.Visible = False
            Me.grbNormal.Visible = True
        Else
            If Me.grbNormal.Visible = True Then
                Me.grbNormal.Visible = False
                Me.grbCrtl.Visible = True
                Me.grbCrtl.Location = New Point(48, 595)
                Me.grbCrtl.Width = 920
                Me.grbCrtl.Height = 69
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter starts a search only after a field has been chosen in cboSearch.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cboSearch.Text = vbNullString Then
                Exit Sub
            Else
                Call PicSearch_Click(sender, e)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Maps the cboSearch choice to an AssesseeInfo column. MICR Code and IFSC Code, like any
    ''' unlisted choice, leave the column name empty.
    ''' </summary>
    Public Sub AssesseeSearchBy()
        Dim strFild As String
        strFild = String.Empty
        If cboSearch.Text = "Name" Then
            strFild = "AssesseeName"
        End If
        If cboSearch.Text = "PAN" Then
            strFild = "PAN"
        End If
        If cboSearch.Text = "File No." Then
            strFild = "File_No"
        End If
        If cboSearch.Text = "Mobile No" Then
            strFild = "PAMobileNo"
        End If
        If cboSearch.Text = "MICR Code" Then
            strFild = ""
        End If
        If cboSearch.Text = "IFSC Code" Then
            strFild = ""
        End If
        lstAssessee.Items.Clear()
        ' Escapes the typed text and wraps it in % so LIKE matches it anywhere in the column.
        ' StrSql is left holding the query when LoadAssesseeList is called.
        Dim TextbuildtoSearch As String = ("%" & MySqlHelper.EscapeString(txtSearch.Text) & "%").ToString
        StrSql = "select * from AssesseeInfo where " & strFild.Trim & " like '" & TextbuildtoSearch & "'"

        Call LoadAssesseeList()

    End Sub

    ''' <summary>
    ''' Moving past the last cell appends a row, so entry can continue downward.
    ''' </summary>
    Private Sub sprReturnDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprReturnDetails.Advance
        If e.AdvanceNext Then
            sprReturnDetails_Sheet1.RowCount = sprReturnDetails_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' After any edit, scans the non-empty rows. A row whose first column equals the selected year
    ''' and whose fifth column is filled marks the return as filed, using the ReturnFiled menu
    ''' item's text and colour, and saves that status.
    ''' </summary>
    Public Sub sprReturnDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprReturnDetails.Change
        Dim i As Int16
        For i = 0 To sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            If cboAY.Text = Trim(sprReturnDetails_Sheet1.Cells(i, 0).Text) Then
                If sprReturnDetails_Sheet1.Cells(i, 4).Text <> "" Then
                    lblReturn.Text = ReturnFiled.Text
                    lblReturn.BackColor = ReturnFiled.BackColor
                    Call AssignReturnStatus()

                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Leaving the grid saves the return details through clsReturnFileDetails.
    ''' </summary>
    Private Sub sprReturnDetails_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprReturnDetails.Leave
        Dim objReturnDetails As New clsReturnFileDetails
        objReturnDetails.SaveReturnDetails()
    End Sub

    ''' <summary>
    ''' Same row-append behaviour for the audit report grid.
    ''' </summary>
    Private Sub sprAuditReport_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditReport.Advance
        If e.AdvanceNext Then
            sprAuditReport_Sheet1.RowCount = sprAuditReport_Sheet1.RowCount + 1
        End If


    End Sub


    ''' <summary>
    ''' Leaving the audit grid saves its rows through SaveAuditDetails.
    ''' </summary>
    Private Sub sprAuditReport_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprAuditReport.Leave
        Call SaveAuditDetails()
    End Sub

End Class
