' Loads, edits and saves an assessee's Form 10IEA and Form 10IFA choices for the current
' assessment year, and keeps the matching acknowledgement PDFs in a shared folder. On load, the
' form compares strAY with "2026-27" to pick a panel layout, then fills its controls from
' Form10IEADetls and Form10IFADetls. It remembers the 10IFA row id in intRowId1 so that the 10IFA
' save can choose between an update and an insert. The 10IEA report fills a spreadsheet from
' assessee and 10IEA rows, and the export button writes that sheet to a file. Handlers share
' context through globals such as intAssesseeNo, strAY, strPrevAY, StrSql and dtAssessee.
Imports FarPoint.Win.Spread

Partial Public Class frm10IEAReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Styles the controls, blanks the combos, picks the layout by year, then loads any saved 10IEA
    ''' and 10IFA rows. The later steps rely on this order: the defaults below test for blank text
    ''' that only this clearing guarantees.
    ''' </summary>
    Private Sub frm10IEAReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each button gets both the back-colour helper and the mouse-leave helper, while panels
        ' get only the back-colour helper.
        Call BriteRexMain.TextBackColor(pnlForm10IEA)
        Call BriteRexMain.TextBackColor(Pnl10IEAReport)

        Call BriteRexMain.TextBackColor(btnReport10IEA)
        Call BriteRexMain.TextBackColor(btnexport10IEA)
        Call BriteRexMain.MouseLeaveEvent(btnReport10IEA)
        Call BriteRexMain.MouseLeaveEvent(btnexport10IEA)
        Call BriteRexMain.TextBackColor(btnSave)
        Call BriteRexMain.MouseLeaveEvent(btnSave)
        Call BriteRexMain.TextBackColor(btnclose10IEA)
        Call BriteRexMain.MouseLeaveEvent(btnclose10IEA)

        Call BriteRexMain.TextBackColor(btnCopy10IEA)
        Call BriteRexMain.MouseLeaveEvent(btnCopy10IEA)
        Call BriteRexMain.TextBackColor(PnlTaxRegime)
        Call BriteRexMain.TextBackColor(Panel3)

        Call BriteRexMain.TextBackColor(btnGenerate10IFA)
        Call BriteRexMain.TextBackColor(btnExport10IFA)
        Call BriteRexMain.MouseLeaveEvent(btnGenerate10IFA)
        Call BriteRexMain.MouseLeaveEvent(btnExport10IFA)

        Call BriteRexMain.TextBackColor(btnSave10IFA)
        Call BriteRexMain.MouseLeaveEvent(btnSave10IFA)

        Call BriteRexMain.TextBackColor(btnclose10IFA)
        Call BriteRexMain.MouseLeaveEvent(btnclose10IFA)

        Call BriteRexMain.TextBackColor(btncopy10IFA)
        Call BriteRexMain.MouseLeaveEvent(btncopy10IFA)

        lbl10IEA_A.BackColor = Color.Transparent
        lbl10IEA_B.BackColor = Color.Transparent
        lbl10IEA_C.BackColor = Color.Transparent

        ' Cleared here so that a missing database row leaves these combos blank, and so that the
        ' blank-text checks on cboYN1 and cboYN4 further down can apply defaults.
        cbo1.Text = ""
        cbo2.Text = ""
        cbo3.Text = ""


        cboYN1.Text = ""
        cboYN2.Text = ""
        cboYN3.Text = ""
        cboYN4.Text = ""
        Call BriteRexMain.TextBackColor(pnlForm10IFA)

        ' AY values are compared as strings, which orders correctly for the fixed "yyyy-yy"
        ' format. For example, "2025-26" < "2026-27" because the first differing character is '5'
        ' against '6', so that year shows pnlForm10IEA and later years show PnlTaxRegime.
        If strAY < "2026-27" Then
            TabForm10IEA.TabIndex = 0
            pnlForm10IEA.Visible = True
            pnlForm10IEA.Dock = DockStyle.Fill
        Else
            TabForm10IEA.TabIndex = 0
            PnlTaxRegime.Visible = True
            PnlTaxRegime.Dock = DockStyle.Fill
        End If

        Me.Text = "TaxPro IT - Form 10IEA/10IFtabpaA - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
        ' Only Rows(0) is read, so the code expects at most one row per assessee and year.
        ' btnSave_Click keeps it that way by deleting before it inserts.
        StrSql = "select * from Form10IEADetls where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        Dim dtForm10IEA As DataTable = GetTable(StrSql)
        If dtForm10IEA.Rows.Count > 0 Then

            ' The same columns feed two different sets of controls. From 2026-27 they go to
            ' cboYN1-4, mskDate1-4 and Ack1-4, plus cboAY1/cboAY2. Earlier years use cboOutNewTax,
            ' cbo1-3 and the mskForm10IEADate/txtForm10IEAAckNo boxes.
            If strAY >= "2026-27" Then
                cboAY1.Text = dtForm10IEA.Rows(0).Item("cboAY1").ToString
                cboAY2.Text = dtForm10IEA.Rows(0).Item("cboAY2").ToString

                cboYN1.Text = dtForm10IEA.Rows(0).Item("OutnewtaxRegime115BAC").ToString
                mskDate1.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckDate").ToString
                Ack1.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckno").ToString

                cboYN2.Text = dtForm10IEA.Rows(0).Item("OutnewtaxRegime115BAC1").ToString
                mskDate2.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckDate1").ToString
                Ack2.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckno1").ToString

                cboYN3.Text = dtForm10IEA.Rows(0).Item("OutnewtaxRegime115BAC2").ToString
                mskDate3.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckDate2").ToString
                Ack3.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckno2").ToString

                cboYN4.Text = dtForm10IEA.Rows(0).Item("OutnewtaxRegime115BAC3").ToString
                mskDate4.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckDate3").ToString
                Ack4.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckno3").ToString
            Else
                ' Val turns an empty or non-numeric RowId into 0.
                intRowId = Val(dtForm10IEA.Rows(0).Item("RowId").ToString)
                ' cboOutNewTax is set before cbo1-3 on purpose. When its text matches a list item,
                ' its SelectedIndexChanged handler runs and resets cbo1-3, so filling them
                ' afterwards keeps the loaded values.
                cboOutNewTax.Text = dtForm10IEA.Rows(0).Item("OutnewtaxRegime115BAC").ToString
                mskForm10IEADate.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckDate").ToString
                txtForm10IEAAckNo.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckno").ToString

                cbo1.Text = dtForm10IEA.Rows(0).Item("OutnewtaxRegime115BAC1").ToString
                mskForm10IEADate1.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckDate1").ToString
                txtForm10IEAAckNo1.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckno1").ToString

                cbo2.Text = dtForm10IEA.Rows(0).Item("OutnewtaxRegime115BAC2").ToString
                mskForm10IEADate2.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckDate2").ToString
                txtForm10IEAAckNo2.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckno2").ToString

                cbo3.Text = dtForm10IEA.Rows(0).Item("OutnewtaxRegime115BAC3").ToString
                mskForm10IEADate3.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckDate3").ToString
                txtForm10IEAAckNo3.Text = dtForm10IEA.Rows(0).Item("Form10IEAAckno3").ToString
            End If
        Else
            ' With no saved row, a status containing "Firm" (case-sensitive) defaults to "NA", and
            ' every other status defaults to "No".
            If strAssesseeStatus.Contains("Firm") Then

                cboOutNewTax.Text = "NA"
                cboYN1.Text = "NA"
            Else
                cboOutNewTax.Text = "No"
                cboYN4.Text = "No"
            End If
        End If
        ' For 2026-27 onward under the new regime, any still-blank cboYN1 or cboYN4 gets list
        ' index 1. For a non-firm with no saved row, cboYN4 is already "No" here, so only cboYN1
        ' changes.
        If strAY >= "2026-27" Then
            If blnNewTaxRegime = True Then
                If cboYN1.Text = "" Then
                    cboYN1.SelectedIndex = 1
                End If
                If cboYN4.Text = "" Then
                    cboYN4.SelectedIndex = 1
                End If
            End If
        End If
        ' The firm rule runs after loading as well, so a firm always shows "NA" in these two
        ' combos even when the saved row holds something else.
        If strAssesseeStatus.Contains("Firm") Then
            cboOutNewTax.Text = "NA"
            cboYN1.Text = "NA"
        End If
        dtForm10IEA.Dispose()

        ' 10IFA load. intRowId1 is set only when a row exists, and btnSave10IFA_Click tests
        ' intRowId1 > 0 to choose an update over an insert.
        StrSql = "select * from Form10IFADetls where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        Dim dtForm10IFA As DataTable = GetTable(StrSql)
        If dtForm10IFA.Rows.Count > 0 Then
            intRowId1 = Val(dtForm10IFA.Rows(0).Item("RowId").ToString)
            cboIs115BAE.Text = dtForm10IFA.Rows(0).Item("OptednewtaxRegime115BAE").ToString
            cboIs115BAE1.Text = dtForm10IFA.Rows(0).Item("OptednewtaxRegime115BAE1").ToString
            cboIs115BAE2.Text = dtForm10IFA.Rows(0).Item("OptednewtaxRegime115BAE2").ToString
            MskForm10IFADate.Text = dtForm10IFA.Rows(0).Item("Form10IFAAckDate").ToString
            txtForm10IFAAckNo.Text = dtForm10IFA.Rows(0).Item("Form10IFAAckno").ToString
        Else
            ' Without a saved 10IFA row, only the first 115BAE combo gets a default; the others
            ' stay as the designer left them.
            cboIs115BAE.Text = "No"
        End If
        dtForm10IFA.Dispose()
    End Sub
    ''' <summary>
    ''' After confirmation, creates a Form10IEDetls row for the current AY for every assessee who
    ''' was not on "NewRegime" in strPrevAY and has no Form10IEDetls row yet for strAY. Because
    ''' assessees that already have a row are excluded, a second run adds nothing for them.
    ''' </summary>
    Private Sub btnUpdateAll_Click(sender As Object, e As EventArgs) Handles btnUpdateAll.Click
        If ShowDialogMSG("Do you want to Update All Assessee those not opted New TaxRegime in Previous AY as well as Current AY?") = Windows.Forms.DialogResult.Yes Then
            StrSql = "Select AssesseeNo from AssesseeInfo where AssesseeNo not in (Select AssesseeNo from NewTaxRegimeInc where TaxRegimeApp='NewRegime' and AY='" + strPrevAY + "') and Assesseeno not in (select AssesseeNo from Form10IEDetls where AY='" + strAY + "')"
            Dim dtAsssNo As DataTable = GetTable(StrSql)

            ' AssesseeNo=-1 matches no row, so this returns an empty table that carries the column
            ' layout for NewRow. The same query text is then handed to UpdateDataSet to write the
            ' new rows.
            StrSql = "select * from Form10IEDetls where AssesseeNo=-1"
            Dim dtUpdate As DataTable = GetTable(StrSql)
            Dim objROw As DataRow
            ' If three assessees qualify, three rows are added with empty date and acknowledgement
            ' and "No" as the earlier-year answer, and all are written in one UpdateDataSet call.
            For i As Integer = 0 To dtAsssNo.Rows.Count - 1
                objROw = dtUpdate.NewRow
                objROw("AssesseeNo") = Val(dtAsssNo.Rows(i).Item("AssesseeNo").ToString)
                objROw("AY") = strAY
                objROw("exercised_OptedoutDate") = ""
                objROw("exercised_OptedoutAck") = ""
                objROw("OptedOutNewRegimeEarlierYear") = "No"
                dtUpdate.Rows.Add(objROw)
            Next
            UpdateDataSet(StrSql, dtUpdate)
            ShowMessage("Assessee Updated Successfully..")
        End If
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a '...' SQL literal, e.g. it's becomes
    ''' it''s. Only user-typed text goes through it; intAssesseeNo and strAY are concatenated as
    ''' they are.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Deletes and then inserts, so each save leaves exactly one row for the assessee and year
    ''' whether or not one existed. The values come only from the pre-2026-27 controls:
    ''' cboOutNewTax, cbo1-3 and their date and acknowledgement boxes.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        StrSql = "Delete from Form10IEADetls where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        RunSql(StrSql)

        StrSql = "Insert Into Form10IEADetls(AssesseeNo,AY,OutnewtaxRegime115BAC,Form10IEAAckDate,Form10IEAAckno,OutnewtaxRegime115BAC1,Form10IEAAckDate1,Form10IEAAckno1,OutnewtaxRegime115BAC2,Form10IEAAckDate2,Form10IEAAckno2,OutnewtaxRegime115BAC3,Form10IEAAckDate3,Form10IEAAckno3) values (" + intAssesseeNo.ToString + ",'" + strAY + "','" + SqlText(cboOutNewTax.Text) + "','" + SqlText(mskForm10IEADate.Text) + "','" + SqlText(txtForm10IEAAckNo.Text) + "','" + SqlText(cbo1.Text) + "','" + SqlText(mskForm10IEADate1.Text) + "','" + SqlText(txtForm10IEAAckNo1.Text) + "','" + SqlText(cbo2.Text) + "','" + SqlText(mskForm10IEADate2.Text) + "','" + SqlText(txtForm10IEAAckNo2.Text) + "','" + SqlText(cbo3.Text) + "','" + SqlText(mskForm10IEADate3.Text) + "','" + SqlText(txtForm10IEAAckNo3.Text) + "')"
        RunSql(StrSql)
        ShowMessage("Data Saved Successfully..")
    End Sub
    ''' <summary>
    ''' Passes the "10IE" code, the browser name, and the PAN and e-filing password from the first
    ''' dtAssessee row to the quick-link helper.
    ''' </summary>
    Private Sub lblUploadFormBB_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblUploadFormBB.LinkClicked
        Dim objQuickLink As New QuickLinkUtility
        objQuickLink.Quicklinks("10IE", "Chrome", dtAssessee.Rows(0)("PAN").ToString(), dtAssessee.Rows(0)("eFilePwd").ToString)
        Return
    End Sub
    Private Sub PicReferesh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call LoadPrevAck()
    End Sub
    ''' <summary>
    ''' Copies the previous year's opt-out date and acknowledgement from Form10IEDetls into the
    ''' first 10IEA date and acknowledgement boxes. If there is no previous-year row, the boxes are
    ''' left as they are.
    ''' </summary>
    Private Sub LoadPrevAck()

        StrSql = "select * from Form10IEDetls where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strPrevAY + "'"
        Dim dtPrevForm10IE As DataTable = GetTable(StrSql)
        If dtPrevForm10IE.Rows.Count > 0 Then
            mskForm10IEADate.Text = dtPrevForm10IE.Rows(0).Item("exercised_OptedoutDate").ToString
            txtForm10IEAAckNo.Text = dtPrevForm10IE.Rows(0).Item("exercised_OptedoutAck").ToString
        End If
        dtPrevForm10IE.Dispose()

    End Sub
    ''' <summary>
    ''' Process.Start with a web address hands it to the system's default handler, normally the
    ''' browser.
    ''' </summary>
    Private Sub link10IEANotif_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles link10IEANotif.LinkClicked
        Process.Start("https://incometaxindia.gov.in/Communications/Notification/Notification-43-2023.pdf")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://products.peldedor.com/temp/AboutForm10IEA.pdf")
    End Sub
    ''' <summary>
    ''' The link's own text acts as its state. "Save Form 10IEA Ack" copies a chosen PDF into the
    ''' shared folder and switches the text to "Open Form 10IEA Ack", and that text then opens the
    ''' stored file. Both branches build the same path, e.g. PAN "P" and AY "2025-26" give
    ''' &lt;shared&gt;\e-Return Ack\P_2025-26_10IEA.pdf.
    ''' </summary>
    Private Sub linkSave10IEAAck_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkSave10IEAAck.LinkClicked
        ' Without a shared folder, nothing is copied; the settings form is opened so the path can
        ' be set first.
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
        Else
            If linkSave10IEAAck.Text = "Save Form 10IEA Ack" Then
                Dim ofd As OpenFileDialog = New OpenFileDialog
                ofd.Filter = "Form10IEA Acknowledgemwnt File-pdf|*.pdf|All Files|*.*"
                ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                ofd.Title = "Form10IEA Acknowledgement"

                If ofd.ShowDialog() = DialogResult.OK Then
                    ' Creates the "e-Return Ack" subfolder the first time a file is stored.
                    If Not System.IO.Directory.Exists(strSharedFolderPath & "\e-Return Ack") Then
                        System.IO.Directory.CreateDirectory(strSharedFolderPath & "\e-Return Ack")
                    End If
                    Dim sourcePath2 As String = ofd.FileName
                    ' Trim acts on the joined folder, PAN and AY before the suffix is added, so
                    ' only leading and trailing spaces of that part are removed.
                    Dim targetPath2 As String = Trim(strSharedFolderPath & "\e-Return Ack\" & dtAssessee.Rows(0).Item("PAN").ToString & "_" & strAY.ToString) + "_10IEA.pdf"
                    ' File.Copy without the overwrite argument throws when the target file already
                    ' exists.
                    System.IO.File.Copy(sourcePath2, targetPath2)
                    ' If the copy is not yet visible, waits a single three seconds; the link
                    ' switches to "Open" either way.
                    If Not System.IO.File.Exists(targetPath2) Then System.Threading.Thread.Sleep(3000)
                    linkSave10IEAAck.LinkColor = Color.DarkGreen
                    linkSave10IEAAck.Text = "Open Form 10IEA Ack"
                End If
            ElseIf linkSave10IEAAck.Text = "Open Form 10IEA Ack" Then
                Process.Start(Trim(strSharedFolderPath + "\e-Return Ack\" + dtAssessee.Rows(0).Item("PAN").ToString + "_" + strAY.ToString) + "_10IEA.pdf")
            End If
        End If
    End Sub
    ''' <summary>
    ''' After confirmation, deletes the stored 10IEA PDF and returns the link to its "Save" state.
    ''' File.Delete does not raise an error when the file is already gone.
    ''' </summary>
    Private Sub picdeleteForm10IEA_Click(sender As Object, e As EventArgs) Handles picdeleteForm10IEA.Click
        If ShowDialogMSG("Are you sure want to delete Form 10IEA Acknowledgement file?") = Windows.Forms.DialogResult.Yes Then
            System.IO.File.Delete(Trim(strSharedFolderPath + "\e-Return Ack\" + dtAssessee.Rows(0).Item("PAN").ToString + "_" + strAY.ToString) + "_10IEA.pdf")
            linkSave10IEAAck.Text = "Save Form 10IEA Ack"
            linkSave10IEAAck.LinkColor = Color.Blue
        End If
    End Sub
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Process.Start("https://incometaxindia.gov.in/Communications/Notification/Notification-83-2023.pdf")
    End Sub
    ''' <summary>
    ''' A "Yes" answer needs both a filing date and an acknowledgement number before anything is
    ''' written. Otherwise it updates the loaded row by rowid, assessee and AY, or inserts a new row
    ''' when no row id was loaded.
    ''' </summary>
    Private Sub btnSave10IFA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave10IFA.Click
        If cboIs115BAE.Text = "Yes" Then
            If MskForm10IFADate.Text = "" Or txtForm10IFAAckNo.Text = "" Then
                ShowMessage("If ‘Yes’ is selected, please furnish date of filing and Acknowledgement number of form 10-IFA ")
                Exit Sub
            End If
        End If
        If intRowId1 > 0 Then
            StrSql = "update Form10IFADetls set OptednewtaxRegime115BAE='" + SqlText(cboIs115BAE.Text) + "',OptednewtaxRegime115BAE1='" + SqlText(cboIs115BAE1.Text) + "',OptednewtaxRegime115BAE2='" + SqlText(cboIs115BAE2.Text) + "',Form10IFAAckDate='" + SqlText(MskForm10IFADate.Text) + "',Form10IFAAckno='" + SqlText(txtForm10IFAAckNo.Text) + "' where  rowid=" + intRowId1.ToString + " And AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
            RunSql(StrSql)
        Else
            StrSql = "Insert Into Form10IFADetls(AssesseeNo,AY,OptednewtaxRegime115BAE,OptednewtaxRegime115BAE1,OptednewtaxRegime115BAE2,Form10IFAAckDate,Form10IFAAckno) values (" + intAssesseeNo.ToString + ",'" + strAY + "','" + SqlText(cboIs115BAE.Text) + "','" + SqlText(cboIs115BAE1.Text) + "','" + SqlText(cboIs115BAE2.Text) + "','" + SqlText(MskForm10IFADate.Text) + "','" + SqlText(txtForm10IFAAckNo.Text) + "')"
            RunSql(StrSql)
        End If
        ShowMessage("Data Saved Successfully..")

    End Sub
    ''' <summary>
    ''' Same save/open toggle as the 10IEA link, but it stores the file as PAN_AY_10IFA.pdf in the
    ''' same "e-Return Ack" folder.
    ''' </summary>
    Private Sub lblForm10IFAAck_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblForm10IFAAck.LinkClicked
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
        Else
            If lblForm10IFAAck.Text = "Save Form 10IFA Ack" Then
                Dim ofd As OpenFileDialog = New OpenFileDialog
                ofd.Filter = "Form10IFA Acknowledgemwnt File-pdf|*.pdf|All Files|*.*"
                ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                ofd.Title = "Form10IFA Acknowledgement"

                If ofd.ShowDialog() = DialogResult.OK Then
                    If Not System.IO.Directory.Exists(strSharedFolderPath & "\e-Return Ack") Then
                        System.IO.Directory.CreateDirectory(strSharedFolderPath & "\e-Return Ack")
                    End If
                    Dim sourcePath2 As String = ofd.FileName
                    Dim targetPath2 As String = Trim(strSharedFolderPath & "\e-Return Ack\" & dtAssessee.Rows(0).Item("PAN").ToString & "_" & strAY.ToString) + "_10IFA.pdf"
                    System.IO.File.Copy(sourcePath2, targetPath2)
                    If Not System.IO.File.Exists(targetPath2) Then System.Threading.Thread.Sleep(3000)
                    lblForm10IFAAck.LinkColor = Color.DarkGreen
                    lblForm10IFAAck.Text = "Open Form 10IFA Ack"
                End If
            ElseIf lblForm10IFAAck.Text = "Open Form 10IFA Ack" Then
                Process.Start(Trim(strSharedFolderPath + "\e-Return Ack\" + dtAssessee.Rows(0).Item("PAN").ToString + "_" + strAY.ToString) + "_10IFA.pdf")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the stored 10IFA PDF and resets its link text and colour so the next click offers
    ''' "Save" again.
    ''' </summary>
    Private Sub picdeleteForm10IFAAck_Click(sender As Object, e As EventArgs) Handles picdeleteForm10IFAAck.Click
        If ShowDialogMSG("Are you sure want to delete Form 10IFA Acknowledgement file?") = Windows.Forms.DialogResult.Yes Then
            System.IO.File.Delete(Trim(strSharedFolderPath + "\e-Return Ack\" + dtAssessee.Rows(0).Item("PAN").ToString + "_" + strAY.ToString) + "_10IFA.pdf")
            lblForm10IFAAck.Text = "Save Form 10IFA Ack"
            lblForm10IFAAck.LinkColor = Color.Blue
        End If
    End Sub

    ''' <summary>
    ''' Uses the same "10IE" quick-link code and credentials as the 10IEA upload link.
    ''' </summary>
    Private Sub lblUploadForm10IFA_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblUploadForm10IFA.LinkClicked
        Dim objQuickLink As New QuickLinkUtility
        objQuickLink.Quicklinks("10IE", "Chrome", dtAssessee.Rows(0)("PAN").ToString(), dtAssessee.Rows(0)("eFilePwd").ToString)
        Return
    End Sub

    Private Sub btnclose10IEA_Click(sender As Object, e As EventArgs) Handles btnclose10IEA.Click
        Me.Close()
    End Sub

    Private Sub btnclose10IFA_Click(sender As Object, e As EventArgs) Handles btnclose10IFA.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each change first clears cbo1-3 and disables all three answer panels, then enables only the
    ''' panel for the chosen index. Index 0 enables PanelYes and highlights label A, 1 or 2 enable
    ''' PanelNo and highlight B, and 3 enables PanelNotApp and highlights C. With no selection (-1),
    ''' every panel stays disabled and the label colours are left unchanged.
    ''' </summary>
    Private Sub cboOutNewTax_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOutNewTax.SelectedIndexChanged
        cbo1.SelectedIndex = -1
        cbo2.SelectedIndex = -1
        cbo3.SelectedIndex = -1
        PanelYes.Enabled = False
        PanelNo.Enabled = False
        PanelNotApp.Enabled = False
        Select Case cboOutNewTax.SelectedIndex
            Case 0
                PanelYes.Enabled = True
                lbl10IEA_A.BackColor = Color.Yellow
                lbl10IEA_B.BackColor = Color.Transparent
                lbl10IEA_C.BackColor = Color.Transparent

            Case 1, 2
                PanelNo.Enabled = True

                lbl10IEA_B.BackColor = Color.Yellow
                lbl10IEA_A.BackColor = Color.Transparent
                lbl10IEA_C.BackColor = Color.Transparent
            Case 3
                PanelNotApp.Enabled = True
                lbl10IEA_C.BackColor = Color.Yellow
                lbl10IEA_A.BackColor = Color.Transparent
                lbl10IEA_B.BackColor = Color.Transparent

        End Select
        Exit Sub

    End Sub

    Private Sub cboIs115BAE_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' "Yes" clears and locks the first date and acknowledgement pair, and any other text unlocks
    ''' it. The test is case-sensitive.
    ''' </summary>
    Private Sub cbo1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo1.SelectedIndexChanged
        If cbo1.Text = "Yes" Then
            mskForm10IEADate1.Text = ""
            txtForm10IEAAckNo1.Text = ""
            mskForm10IEADate1.Enabled = False
            txtForm10IEAAckNo1.Enabled = False
        Else
            mskForm10IEADate1.Enabled = True
            txtForm10IEAAckNo1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Here the rule is reversed: "No" clears and locks the second date and acknowledgement pair.
    ''' </summary>
    Private Sub cbo2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo2.SelectedIndexChanged
        If cbo2.Text = "No" Then
            mskForm10IEADate2.Text = ""
            txtForm10IEAAckNo2.Text = ""
            mskForm10IEADate2.Enabled = False
            txtForm10IEAAckNo2.Enabled = False
        Else
            mskForm10IEADate2.Enabled = True
            txtForm10IEAAckNo2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Lists every assessee's 10IEA rows across all years, writing from sheet row 0 downward.
    ''' </summary>
    Private Sub btnReport10IEA_Click(sender As Object, e As EventArgs) Handles btnReport10IEA.Click
        StrSql = "SELECT e.AssesseeNo, e.PAN,e.AssesseeName, d.*" +
        "FROM AssesseeInfo AS e JOIN Form10IEADetls AS d " +
        "ON e.AssesseeNo = d.AssesseeNo"

        Dim dt As DataTable = GetTable(StrSql)
        Dim rowCount As Integer = 0
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Grows the sheet whenever the next row reaches the last one. For example, with
                ' RowCount 3, rows 0 and 1 fit, and at rowCount 2 the test 2 >= 2 raises RowCount
                ' to 4, so one spare row always follows the last written row.
                If Not rowCount < sprForm10IEA_Sheet1.RowCount - 1 Then
                    sprForm10IEA_Sheet1.RowCount += 1
                End If
                sprForm10IEA_Sheet1.Cells(rowCount, 0).Text = dt.Rows(i).Item("AY").ToString
                sprForm10IEA_Sheet1.Cells(rowCount, 1).Text = dt.Rows(i).Item("AssesseeName").ToString
                sprForm10IEA_Sheet1.Cells(rowCount, 2).Text = dt.Rows(i).Item("PAN").ToString
                sprForm10IEA_Sheet1.Cells(rowCount, 3).Text = dt.Rows(i).Item("OutnewtaxRegime115BAC").ToString
                sprForm10IEA_Sheet1.Cells(rowCount, 4).Text = dt.Rows(i).Item("Form10IEAAckDate").ToString
                sprForm10IEA_Sheet1.Cells(rowCount, 5).Text = dt.Rows(i).Item("Form10IEAAckno").ToString
                sprForm10IEA_Sheet1.Cells(rowCount, 6).Text = dt.Rows(i).Item("OutnewtaxRegime115BAC1").ToString
                sprForm10IEA_Sheet1.Cells(rowCount, 7).Text = dt.Rows(i).Item("Form10IEAAckDate1").ToString
                sprForm10IEA_Sheet1.Cells(rowCount, 8).Text = dt.Rows(i).Item("Form10IEAAckno1").ToString
                ' Columns 9-11 show the third answer set if it is "Yes", otherwise the fourth set
                ' if that is "Yes". If neither is "Yes", they are not written.
                If dt.Rows(i).Item("OutnewtaxRegime115BAC2").ToString = "Yes" Then
                    sprForm10IEA_Sheet1.Cells(rowCount, 9).Text = dt.Rows(i).Item("OutnewtaxRegime115BAC2").ToString
                    sprForm10IEA_Sheet1.Cells(rowCount, 10).Text = dt.Rows(i).Item("Form10IEAAckDate2").ToString
                    sprForm10IEA_Sheet1.Cells(rowCount, 11).Text = dt.Rows(i).Item("Form10IEAAckno2").ToString
                ElseIf dt.Rows(i).Item("OutnewtaxRegime115BAC3").ToString = "Yes" Then
                    sprForm10IEA_Sheet1.Cells(rowCount, 9).Text = dt.Rows(i).Item("OutnewtaxRegime115BAC3").ToString
                    sprForm10IEA_Sheet1.Cells(rowCount, 10).Text = dt.Rows(i).Item("Form10IEAAckDate3").ToString
                    sprForm10IEA_Sheet1.Cells(rowCount, 11).Text = dt.Rows(i).Item("Form10IEAAckno3").ToString
                End If

                rowCount += 1
            Next
        End If
        Return
    End Sub

    ''' <summary>
    ''' The chosen file receives the sheet as HTML, whatever the extension. FilterIndex 2 preselects
    ''' "All files".
    ''' </summary>
    Private Sub btnexport10IEA_Click(sender As Object, e As EventArgs) Handles btnexport10IEA.Click
        On Error GoTo L1
        Dim oDialog = New SaveFileDialog
        oDialog.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        oDialog.FilterIndex = 2
        oDialog.RestoreDirectory = True
        oDialog.FileName = "Form 10IEA Report"

        If oDialog.ShowDialog() = DialogResult.OK Then
            sprForm10IEA_Sheet1.SaveHtml(oDialog.FileName)
            ShowMessage("File Exported Successfully.")
        End If
L0:
        Exit Sub
' Any error logs the handler name, reports it, and then resumes at L0 to leave the handler.
L1:
        Call LogError("frm10IEAReport - btnexport10IEA_Click") : ReportErrors() : Resume L0
    End Sub

    ''' <summary>
    ''' Adds one row each time the Advance event reports AdvanceNext, so entry can continue past the
    ''' last row.
    ''' </summary>
    Private Sub sprForm10IEA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprForm10IEA.Advance
        If e.AdvanceNext = True Then
            sprForm10IEA_Sheet1.RowCount += 1
        End If
    End Sub
End Class
