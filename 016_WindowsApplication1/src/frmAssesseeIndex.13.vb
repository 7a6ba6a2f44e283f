' Handles a group of assessee index form actions. One renews the licence for the next assessment
' year from an XML lookup. Three tax-rate checkboxes are kept mutually exclusive, and the chosen
' rate is stored in Remarks. The rest are menu and picture handlers that run SQL through Connect
' and refresh the form. Most queries are built from shared form state such as intAssesseeNo, strAY
' and strAssNo, so those must hold the current assessee and year. Two menus set strAssNo and then
' start the same background worker, bgWorkReturnFileDtls.
Imports System.Xml

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Error sends any failure to L0, so a missing element, failed call or database error ends
    ''' the renewal with no message.
    ''' </summary>
    Private Sub DoRenewal()
        On Error GoTo L0
        Dim strNewAY As String
        ' The next year is derived from the first combo item: an item beginning "2024" gives
        ' "2024" and then "2024-2025" (Val plus one).
        strNewAY = Strings.Left(cboAY.Items(0), 4)
        strNewAY = Val(strNewAY).ToString & "-" & (Val(strNewAY) + 1).ToString

        Dim objGetLicense As New TaxProLicense.GetLicenseFile
        Dim xmlResult As XmlElement = objGetLicense.CallGetLicenseFile(LicenseTPCRN, strLocation)
        Dim i As Integer
        Dim strResponse As String
        Dim blnLicenseFound As Boolean = False
        Dim strSiteKey As String = ""
        Dim strProductName As String = ""
        Dim strClient As String = ""
        Dim strUnlimitedFlag As String = ""

        ' Only a Response text of exactly "Records found" continues; any other reply leaves
        ' without changing anything.
        strResponse = xmlResult.GetElementsByTagName("Response").Item(0).InnerText.ToString()

        If strResponse = "Records found" Then
            Dim intTotalRows As Integer = xmlResult.GetElementsByTagName("ProductInfo").Count
            For i = 0 To intTotalRows - 1
                strSiteKey = xmlResult.GetElementsByTagName("ProductInfo").Item(i).Item("SiteKey").InnerText.ToString
                strProductName = xmlResult.GetElementsByTagName("ProductInfo").Item(i).Item("ProductName").InnerText.ToString
                strClient = xmlResult.GetElementsByTagName("ProductInfo").Item(i).Item("ClientPCName").InnerText.ToString
                strUnlimitedFlag = xmlResult.GetElementsByTagName("ProductInfo").Item(i).Item("UnlimitedFlag").InnerText.ToString

                ' A row whose site key does not contain the local key, while either key is empty,
                ' ends the whole renewal, not just that row.
                If strSiteKey.Contains(LicenseSiteKey) = False And (strSiteKey = "" Or LicenseSiteKey = "") Then
                    Exit Sub
                End If

                If strSiteKey.Contains(LicenseSiteKey) = True Then
                    ' A matching row must start with the IT product prefix, must not start with
                    ' the ITeR prefix, and must contain the new year string, e.g. "2024-2025". The
                    ' first such row wins.
                    If strProductName.StartsWith("TaxPro IT") = True And strProductName.StartsWith("TaxPro ITeR") = False And strProductName.Contains(strNewAY) = True Then
                        blnLicenseFound = True
                        Exit For
                    End If
                End If
            Next
        Else
            Exit Sub
        End If
        If blnLicenseFound = True Then
            ' The product name, TPCRN and location all pass through EncryptString, so the table
            ' row is matched and written in encrypted form.
            StrSql = "Update LicenseProducts Set ProductName='" & EncryptString(strProductName) & "' Where TPCRN='" & EncryptString(LicenseTPCRN) & "' And Location='" & EncryptString(strLocation) & "'"
            Connect.RunSql(StrSql)
            MsgBox("Dear Valued Client, Your TaxPro IT License for A.Y. " & strNewAY & " is done and activated")
            ' LicenseAY keeps only the starting year, e.g. "2024" from "2024-2025". Hiding
            ' picRenewal removes the renewal prompt.
            LicenseAY = Strings.Left(strNewAY, 4)
            picRenewal.Visible = False
        End If
L0:
    End Sub

    ''' <summary>
    ''' Each of the three rate handlers acts only when its box becomes checked. It clears the other
    ''' two boxes; their handlers, if raised, do nothing because those boxes are now unchecked.
    ''' Unchecking a box saves nothing.
    ''' </summary>
    Private Sub chkSlabRate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkSlabRate.Checked = True Then
            chk30.Checked = False
            chkMMR.Checked = False

            UpdateTrustTaxRateApp()
        End If
    End Sub

    Private Sub chk30_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chk30.Checked = True Then
            chkSlabRate.Checked = False
            chkMMR.Checked = False

            UpdateTrustTaxRateApp()
        End If
    End Sub

    Private Sub chkMMR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkMMR.Checked = True Then
            chkSlabRate.Checked = False
            chk30.Checked = False
            UpdateTrustTaxRateApp()
        End If
    End Sub
    ''' <summary>
    ''' Saves only for the three trust/AOP statuses; for any other status the choice is not stored.
    ''' The stored value is "Slab", "30" or "MMR".
    ''' </summary>
    Private Sub UpdateTrustTaxRateApp()
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Private Discretionary Trust" Or strAssesseeStatus = "AOP" Then
            Dim strTaxRateApp As String = ""
            If chkSlabRate.Checked = True Then
                strTaxRateApp = "Slab"
            ElseIf chk30.Checked = True Then
                strTaxRateApp = "30"
            ElseIf chkMMR.Checked = True Then
                strTaxRateApp = "MMR"
            End If

            ' blnRemark chooses between updating the existing Remarks row for this assessee and
            ' year and inserting a new one.
            If blnRemark = True Then
                StrSql = "Update Remarks set TrustTaxRate='" & strTaxRateApp & "' where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Connect.RunSql(StrSql)
            Else
                StrSql = "Insert into Remarks (AssesseeNo,AY,TrustTaxRate)values(" & intAssesseeNo.ToString & ",'" & strAY & "','" & strTaxRateApp & "')"
                Connect.RunSql(StrSql)
            End If
        End If
    End Sub

    Private Sub mnuUnmarkAllAssessee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnmarkAllAssessee.Click
        If MsgBox("Do you want to remove all Mark for Calling and Mark for SMS.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' There is no WHERE clause, so both flags are reset on every assessee row before the
            ' list is reloaded.
            StrSql = "Update AssesseeInfo set MarkSMSFlag='0',MarkCallFlag='0'"
            Connect.RunSql(StrSql)
            LoadAssesseeList()
        End If
    End Sub

    Private Sub lblLinkAadhar_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLinkAadhar.LinkClicked
        Dim objReturn As New clsReturnFileDetails
        ' The assessee name comes from the first row of dtAssessee, so that table must already
        ' hold the current assessee.
        objReturn.AadhaarLink(txtPAN.Text, txtAadharNo.Text, dtAssessee.Rows(0)("AssesseeName").ToString, txtMobileNo.Text)
    End Sub

    Private Sub chkAAdharlink_CheckedChanged(sender As Object, e As EventArgs)
        ' IIf writes the text "True" or "False", not a bit value.
        StrSql = "update AssesseeInfo set AadharLinkStatus='" & IIf(chkAAdharlink.Checked = True, "True", "False") & "' where AssesseeNo=" & intAssesseeNo.ToString & ""
        Connect.RunSql(StrSql)
    End Sub

    Private Sub mnuReturnInfoFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReturnInfoFill.Click
        ' Finds assessees for the year that have a returnInfo row but no returnfile row. Each one
        ' gets a returnfile row marked 'e-Return Filed'.
        StrSql = "select AssesseeNo,AY,AckNo from returnInfo where AY='" & strAY & "' and AssesseeNo not in (select AssesseeNo from returnfile where AY='" & strAY & "')"
        Dim dtRec As DataTable = Connect.GetTable(StrSql)
        Dim intCnt As Short
        For intCnt = 0 To dtRec.Rows.Count - 1
            StrSql = "insert into returnfile (AssesseeNo,AY,WorkStatus) values(" & Convert.ToInt64(Val(dtRec.Rows(intCnt)("AssesseeNo").ToString)).ToString & ",'" & strAY.ToString & "','e-Return Filed')"
            Connect.RunSql(StrSql)
            ' The detail grid is refreshed after each insert. After the loop, statuses are
            ' reassigned and the grid is refreshed once more.
            sprReturnDetails_Change(Nothing, Nothing)
        Next intCnt
        AssignReturnStatus()
        sprReturnDetails_Change(Nothing, Nothing)
    End Sub

    Private Sub picPANDOB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPANDOB.Click
        Clipboard.SetText(txtPANDOB.Text)
    End Sub

    Private Sub mnuAllAssesseeReturnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAllAssesseeReturnDetails.Click
        ' Resume Next lets the handler continue past any failure, including the worker start
        ' below.
        On Error Resume Next
        If ShowDialogMSG("Are you sure want to Update Return Details for All Assessee (from DIT).?") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' An empty strAssNo stands for all assessees; the filtered menu fills it instead.
        strAssNo = ""
        If bgWorkReturnFileDtls.IsBusy = True Then
            ' CancelAsync only sets a cancellation request; the running job stops only if the
            ' worker checks for it.
            bgWorkReturnFileDtls.CancelAsync()
        End If
        bgWorkReturnFileDtls.RunWorkerAsync()
    End Sub

    Private Sub mnuFilteredAssesseeList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilteredAssesseeList.Click
        If ShowDialogMSG("Are you sure want to Update Return Details of Filtered list (from DIT).?") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        strAssNo = ""
        ' Joins column 1 of every listed row with commas, e.g. "12,15,40". This restricts the
        ' worker to the assessees currently shown.
        For i As Int16 = 0 To lstAssessee.Items.Count - 1
            If strAssNo = "" Then
                strAssNo = lstAssessee.Items(i).SubItems(1).Text
            Else
                strAssNo = strAssNo & "," & lstAssessee.Items(i).SubItems(1).Text
            End If
        Next
        If bgWorkReturnFileDtls.IsBusy = True Then
            bgWorkReturnFileDtls.CancelAsync()
        End If
        bgWorkReturnFileDtls.RunWorkerAsync()
    End Sub

    Private Sub txtStickyNote_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStickyNote.Enter
        ' On focus the note grows to 74 pixels high and is raised above nearby controls. On leave
        ' it shrinks back to 25 and its text is saved.
        txtStickyNote.Size = New Point(233, 74)
        txtStickyNote.BringToFront()
    End Sub

    Private Sub txtStickyNote_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStickyNote.Leave
        txtStickyNote.Size = New Point(233, 25)
        Connect.WriteNotePad(txtStickyNote.Text)
    End Sub

    Private Sub mnuXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXML.Click
        If ShowDialogMSG("Are you sure want to Get XML for All Assessee (from DIT).?") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
    End Sub

    Private Sub DeleteAssesseeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAssesseeToolStripMenuItem.Click
        Dim i As Short

        ' A specific group is required, so "All" or a blank can never delete every assessee.
        If (cboGroup.Text = "") Or (cboGroup.Text = "All") Then
            ShowMessage("Please select Group from list after that click here..")
            Exit Sub
        End If

        If ShowDialogMSG("Are you sure want to delete Assessee (with all the data for the Group)' " & cboGroup.Text & " ' ") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Backslashes and single quotes in the group name are doubled so the name fits inside the
        ' quoted SQL literal.
        StrSql = "select AssesseeNo from AssesseeInfo where Assessee_Group='" & cboGroup.Text.Replace("\", "\\").Replace("'", "''") & "'"
        Dim dtGroupAss As DataTable = Connect.GetTable(StrSql)
        'Get Table Name
        StrSql = "Select TABLE_NAME  from INFORMATION_SCHEMA.COLUMNS where COLUMN_NAME='AssesseeNo'"
        ' Every table that has an AssesseeNo column gets a delete for each assessee in the group,
        ' AssesseeInfo included. For example, 3 assessees and 20 tables give 60 deletes. The group
        ' list is read first, so deleting AssesseeInfo rows does not affect the loop.
        Dim dtTables As DataTable = Connect.GetTable(StrSql)
        For i = 0 To dtGroupAss.Rows.Count - 1
            If dtTables.Rows.Count > 0 Then
                Dim intCnt As Short
                For intCnt = 0 To dtTables.Rows.Count - 1
                    StrSql = "delete from " & dtTables.Rows(intCnt)("TABLE_NAME").ToString & " where AssesseeNo=" & dtGroupAss.Rows(i)("AssesseeNo").ToString & ""
                    Connect.RunSql(StrSql)
                Next
            End If
        Next

        ShowMessage("Assessee Deleted Successfully....")

    End Sub

    Private Sub AuditReportPrinted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuditReportPrinted.Click
        ' The label takes the clicked menu item's text and colour, and AssignAuditFilledStatus
        ' then works from that state.
        lblAuditReport.Text = AuditReportPrinted.Text
        lblAuditReport.BackColor = AuditReportPrinted.BackColor
        AssignAuditFilledStatus()
    End Sub

    Private Sub mnu80DList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu80DList.Click
        Dim objMenu As New clsListItem
        objMenu.Ded80DList()
    End Sub

    Private Sub picEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmail.Click
        ' The empty Then branch lets the two paid licence types and an active demo through. Every
        ' other licence gets the message and stops.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
        Else
            ShowMessage("This Feature available only in TaxPro IT Platinum Version. Please check your license(Press F12).")
            Exit Sub
        End If
        frmSendMail.Show()
        frmSendMail.BringToFront()
    End Sub

    Private Sub PicWealthTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicWealthTax.Click
        ' A plain string comparison works because years share the "YYYY-YY" form, e.g. "2015-16"
        ' sorts before "2016-17".
        If strAY >= "2016-17" Then
            ShowMessage("Wealth Tax Return not Applicable from AY 2016-17.")
            Exit Sub
        End If
        Dim strWorkFlashPath As String = ""
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
            strWorkFlashPath = Application.StartupPath
            CreateWealthTaxFillXML(strWorkFlashPath)
            ' Fill XML is written to the startup folder first. The external program then receives
            ' a fixed "2015-2016" year, the assessee number and "P" as arguments.
            Process.Start(strWorkFlashPath & "\TaxProWealthTax.exe", "2015-2016 " & intAssesseeNo.ToString & " P")
        Else
            ShowMessage("Wealth Tax Computation - This Feature available only in TaxPro IT Platinum Version. Please check your license(Press button F12).")
            Exit Sub
        End If
    End Sub

End Class
