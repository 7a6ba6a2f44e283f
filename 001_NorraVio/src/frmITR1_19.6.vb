' Prepares the ITR-1 return form when it opens and handles its name-field tooltips. Load sets up
' the combo lists and reads the tax, assessee and option rows for the current assessee and year.
' It then fills the form from one of three sources: an imported XML file, after which it saves to
' computation and ends the program; an existing saved return file; or the computation database.
' Load reads shared values such as strAY and intAssesseeNo and sets blnFormLoad, blnLoadFormITR,
' strAckNo and blnNonAck.
Imports System.IO
Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    Private Sub ITR1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo Err_Handler

        ' blnFormLoad stays True until near the end of Load, so other code can tell when a change
        ' comes from loading.
        blnFormLoad = True
        WindowState = FormWindowState.Maximized

        Dim CountryArray As FarPoint.Win.Spread.CellType.ComboBoxCellType
        txtAY.Text = strAY.Trim
        ' The assessment year is cut to its first four characters, so "2019-20" becomes "2019".
        strAssessmentYear = Mid(strAY, 1, 4)

        CountryArray = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        CountryArray.Items = arrCountryList
        CountryArray.MaxDrop = 10
        CountryArray.ListOffset = 0
        CountryArray.ListWidth = 0
        CountryArray.Editable = True

        lblHeader.Text = "[For individuals being a resident (other than not ordinarily resident) having total income upto Rs.50 lakh, having Income from Salaries, one house property, other sources (Interest etc.), and agricultural income upto Rs.5 thousand] [Not for an individual who is either Director in a company or has invested in unlisted equity shares]"

        AddExemptIteminList()
        TextBackColor(Panel1)

        For Each GSTab2 As TabPage In ITRTab.TabPages
            GSTab2.AutoScroll = True
        Next

        cboState.Items.AddRange(arrStateList)


        Dim stateCellType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        stateCellType.Items = arrStateList
        stateCellType.ListOffset = 0
        stateCellType.ListWidth = 0
        stateCellType.MaxDrop = 10
        ' One state combo cell type is shared by column 3 of the four donation sheets and column 4
        ' of the 80GGA sheet.
        spr80GA_Sheet1.Columns(3).CellType = stateCellType
        spr80GB_Sheet1.Columns(3).CellType = stateCellType
        spr80GC_Sheet1.Columns(3).CellType = stateCellType
        spr80GD_Sheet1.Columns(3).CellType = stateCellType

        spr80GGA_Sheet1.Columns(4).CellType = stateCellType

        ' Single quotes in strAY are doubled so the year stays one SQL string literal.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
        dtTaxDetails = GetTable(strsql)

        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssesseeInfo = GetTable(strsql)

        strsql = "Select * from ITOptions"
        dtOption = GetTable(strsql)

        GetSharedFolderPath()

        ' The default saved-return path has no extension; with assessee 12 and year 2019-20 it
        ' ends in "\ITR\ITR-1 12 2019-20".
        streReturnFile = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY

        If blnImportITR = True Then
            ' The XML file taken is the first one GetFiles returns. If the folder holds none,
            ' First throws and the error handler logs the error.
            Dim ImportDirectory As New System.IO.DirectoryInfo(Application.StartupPath & "\ImportXML")
            Dim files = ImportDirectory.GetFiles("*.xml") 'Getting XML files
            Dim ImportFileInfo = files.First()

            blnLoadFormITR = True
            ImportITRReturn(ImportFileInfo.FullName)

            Call btnSaveToComputation_Click(Nothing, Nothing)
            End
        End If

        cboReturnType.Text = "Original"

        ' When returns are kept in the database, a file found by clsSaveXMLtoDB replaces the
        ' default path.
        If blnSaveinDB = True Then
            Dim objXMLtoDB As New clsSaveXMLtoDB
            objXMLtoDB.OpenDBfiles("ITR1", ".xml")
            If objXMLtoDB.isfileAvailable = True Then
                streReturnFile = objXMLtoDB.sFilePath
            End If
        End If

        ' Dir$ returns an empty string when no file matches, so a missing file falls through to
        ' filling from computation.
        If Dir$(streReturnFile) <> "" Then
            blnLoadFormITR = True
            ImportITRReturn(streReturnFile)
            ' blnLoadFormITR is True only while the saved file is imported.
            blnLoadFormITR = False
            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = Color.Blue
            FillFromDataBase()
            For Each ctl As Control In ITRTab.TabPages
                TextBackColor(ctl)
            Next
            ' The return-type handler is attached on this path only, and only after the fill, so
            ' filling does not raise it.
            AddHandler cboReturnType.SelectedIndexChanged, AddressOf Me.cboReturnType_SelectedIndexChanged
        End If

        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)

        sprTDS16AB.Tag = "Details of Tax Deducted at source from salary [As per Form 16 issued by Employer(s)]"
        sprTxPayment.Tag = "Details of Advance Tax and Self Assessment Tax Payment"
        sprTDS16A.Tag = "Details of Tax Deducted at Source On Income other than than salary (As per Form16 issued by deductor)"
        spr80GA.Tag = "Donations entitled for 100% deduction without qualifying limit"
        spr80GB.Tag = "Donation entitled for 50% deduction without qualifying limit"
        spr80GC.Tag = "Donations entitled for 100% deduction subject to qualifying limit"
        spr80GD.Tag = "Donation entitled for 50% deduction subject to qualifying limit"
        sprSchBA.Tag = "Details of Bank Accounts held in India at any time during the previous year"

        ' The e-filing password comes from the first AssesseeInfo row, and only when none is
        ' already set.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                strefilingPwd = dtAssesseeInfo.Rows(0).Item("eFilePwd").ToString
            End If
        End If

        strsql = "select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' and Type='Original'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Only the first matching Original return supplies the acknowledgement number and date.
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0).Item("AckNo").ToString
            strAckDate = dt1.Rows(0).Item("FilledOn").ToString
        End If

        If dtOption.Rows.Count > 0 Then
            ' blnNonAck is set only when the DonotOpenAck option's value is exactly "True". It is
            ' never cleared here.
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0).Item("KeyValue").ToString = "True" Then
                    blnNonAck = True
                End If
            End If
        End If

        blnFormLoad = False

        ' "  /  /" is the mask with no digits entered, so an empty date defaults to today.
        If mskFormDate.Text = "  /  /" Then mskFormDate.Text = Format(Date.Now, "dd/MM/yyyy")

        ' Turns off, process-wide, the check that raises an error when a control is touched from
        ' another thread.
        CheckForIllegalCrossThreadCalls = False
Exit_Handler:
        Exit Sub
Err_Handler:
        ClsError.LogError("frmITR1 - Form_Load")
        ClsError.ReportErrors()
        Resume Exit_Handler
    End Sub

    Private Sub TextBox2_MouseEnter(sender As Object, e As EventArgs) Handles txtFirstName.MouseEnter
        ToolTip1.SetToolTip(txtFirstName, "First Name")
    End Sub

    Private Sub TextBox3_MouseEnter(sender As Object, e As EventArgs) Handles txtMiddleName.MouseEnter
        ToolTip1.SetToolTip(txtMiddleName, "Middle Name")
    End Sub

    Private Sub TextBox4_MouseEnter(sender As Object, e As EventArgs) Handles txtLastName.MouseEnter
        ToolTip1.SetToolTip(txtLastName, "Last Name")
    End Sub

    Private Sub ToolTip1_Draw(sender As Object, e As DrawToolTipEventArgs) Handles ToolTip1.Draw
        ' The owner-drawn tooltip draws only the standard background, border and text.
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub

End Class
