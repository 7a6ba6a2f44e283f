' Loads, clears and wires up the ITR-1 entry form: on load it reads tax details, assessee info and
' options through GetTable and sets up the grid cell types. It then fills the tabs from a saved
' return file when one exists, or from the database otherwise. Function keys F2 to F12 route to
' the toolbar click handlers, and ClearForm resets every grid and tab page. The globals set during
' load (dtAssesseeInfo, streReturnFile, strAckNo, blnNonAck) are read by the other handlers,
' including the closing handler, which passes the File_No to clsReturnFile.
Imports System.Math
Imports System.Xml
Imports System.Security.Cryptography
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.IO
Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Grids whose rows are added by the user are emptied by setting RowCount to 0 and then back to
    ''' a small count, which drops every row and leaves that many blank rows. The other grids keep
    ''' their rows and have only their used area, sized by NonEmptyRowCount and NonEmptyColumnCount,
    ''' cleared.
    ''' </summary>
    Private Sub ClearForm()
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)

        sprTDS16AB_Sheet1.ClearRange(0, 0, sprTDS16AB_Sheet1.NonEmptyRowCount, sprTDS16AB_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)
        sprTCS_Sheet1.RowCount = 0
        sprTCS_Sheet1.RowCount = 2
        sprTDS26QC_Sheet1.RowCount = 0
        sprTDS26QC_Sheet1.RowCount = 2
        sprExemptIncome_Sheet1.ClearRange(0, 0, sprExemptIncome_Sheet1.NonEmptyRowCount, sprExemptIncome_Sheet1.NonEmptyColumnCount, True)
        sprTxPayment_Sheet1.RowCount = 0
        sprTxPayment_Sheet1.RowCount = 2
        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)

        sprSalAllowance_Sheet1.RowCount = 0
        sprSalAllowance_Sheet1.RowCount = 1
        sprOS_Sheet1.RowCount = 0
        sprOS_Sheet1.RowCount = 1
        ' sprExemptIncome was range-cleared above and is also cut here to a single blank row.
        sprExemptIncome_Sheet1.RowCount = 0
        sprExemptIncome_Sheet1.RowCount = 1
        spr80GGA_Sheet1.RowCount = 0
        spr80GGA_Sheet1.RowCount = 1
        sprSchDI_Sheet1.RowCount = 0
        sprSchDI_Sheet1.RowCount = 1
        ' Text boxes and other controls on every tab page are cleared by ClearControlText, one
        ' page at a time.
        For Each ctrl As TabPage In ITRTab.TabPages
            ClearControlText(ctrl)
        Next
    End Sub

    Private Sub frmITR1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Rows(0) requires dtAssesseeInfo to hold at least one row; with an empty table this line
        ' throws while the form is closing.
        Dim RetFile As New clsReturnFile
        RetFile.ReadFile(dtAssesseeInfo.Rows(0).Item("File_No").ToString)
    End Sub

    Private Sub frmITR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F9 is deliberately a no-op. Each other key calls the matching click handler with the key
        ' event passed as its EventArgs.
        If e.KeyCode = Keys.F2 Then
            PicFillFrmComputation_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            PicSave_Click(sender, e)
        ElseIf e.KeyCode = Keys.F4 Then
            PicValidateData_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            PicNonEReturnAckno_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            PicGenerateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            picValidateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            PicPreview_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
            Exit Sub
        ElseIf e.KeyCode = Keys.F10 Then
            PicImportXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            PicUploadReturn_Click(sender, e)
        ElseIf e.KeyCode = Keys.F12 Then
            PicDSC_Click(sender, e)
        End If
    End Sub
    Private Sub ITR1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error in the load steps is logged and reported, then control resumes at
        ' Exit_Renamed, so every step after the failing one is skipped.
        On Error GoTo Err_Renamed

        ' The flag stays True for the whole load and is cleared near the end. If an error jumps to
        ' the handler first, the reset is skipped and the flag stays True.
        blnFormLoad = True
        Me.WindowState = FormWindowState.Maximized
        txtAY.Text = strAY.Trim
        ' Takes the first four characters of strAY, e.g. "2020-21" gives "2020".
        strAssessmentYear = Mid(strAY, 1, 4)

        Dim cboType_126 = New FarPoint.Win.Spread.CellType.ComboBoxCellType

        cboType_126.Items = arrCountryList
        cboType_126.MaxDrop = 10
        cboType_126.ListOffset = 0
        cboType_126.ListWidth = 0
        cboType_126.Editable = True
        lblHeader.Text = "[For individuals being a resident (other than not ordinarily resident) having total income upto Rs.50 lakh, having Income from Salaries, one house property, other sources (Interest etc.), and agricultural income upto Rs.5 thousand] [Not for an individual who is either Director in a company or has invested in unlisted equity shares]"
        AddExemptIteminList()
        TextBackColor(Panel1)
        For Each tp As Object In ITRTab.TabPages
            CType(tp, TabPage).AutoScroll = True
        Next
        cboState.Items.AddRange(arrStateList)

        ' One shared state-list combo type is applied to the state column of each donation grid:
        ' column 3 for the 80GA to 80GD grids and column 4 for 80GGA.
        Dim cboType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cboType.Items = arrStateList
        cboType.ListOffset = 0
        cboType.ListWidth = 0
        cboType.MaxDrop = 10
        spr80GA_Sheet1.Columns(3).CellType = cboType
        spr80GB_Sheet1.Columns(3).CellType = cboType
        spr80GC_Sheet1.Columns(3).CellType = cboType
        spr80GD_Sheet1.Columns(3).CellType = cboType
        spr80GGA_Sheet1.Columns(4).CellType = cboType
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = GetTable(strsql)
        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & "" & ""
        dtAssesseeInfo = GetTable(strsql)

        strsql = "Select * from ITOptions"
        dtOption = GetTable(strsql)
        GetSharedFolderPath()

        ' Default saved-return path with no extension, e.g. assessee 15 and AY "2020-21" give
        ' DBPath & "\ITR\ITR-1 15 2020-21".
        streReturnFile = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY

        If blnImportITR = True Then

            Dim dirInfo As DirectoryInfo
            Dim fileArray() As FileInfo
            Dim file As FileInfo
            dirInfo = New DirectoryInfo(Application.StartupPath & "\ImportXML")
            fileArray = dirInfo.GetFiles("*.xml")
            ' First() throws when the ImportXML folder holds no .xml file, and that error goes to
            ' the load error handler.
            file = fileArray.First()
            blnLoadFormITR = True
            ImportITRReturn(file.FullName)
            btnSaveToComputation_Click(Nothing, Nothing)
            End
        End If
        ' Set before the SelectedIndexChanged handler is attached below, so this assignment does
        ' not fire it.
        cboReturnType.Text = "Original"
        If blnSaveinDB = True Then
            Dim objClsSaveDB As New clsSaveXMLtoDB
            objClsSaveDB.OpenDBfiles("ITR1", ".xml")

            ' When the database copy is available, its file path replaces the default path built
            ' above.
            If objClsSaveDB.isfileAvailable Then
                streReturnFile = objClsSaveDB.sFilePath
            End If
        End If
        ' Dir returns an empty string when the file is missing. A saved file is imported with
        ' blnLoadFormITR raised for the duration of the import. Otherwise the form is filled from
        ' the database, and only then is the return-type change handler attached.
        If Dir(streReturnFile) <> "" Then
            blnLoadFormITR = True
            ImportITRReturn(streReturnFile)
            blnLoadFormITR = False
            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = System.Drawing.Color.Red
        Else
            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = System.Drawing.Color.Blue
            FillFromDataBase()
            For Each ctrl As Object In ITRTab.TabPages
                TextBackColor(ctrl)
            Next
            AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        End If
        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtFirstName.Text & (" ") & txtMiddleName.Text & (" ") & txtLastName.Text)
        sprTDS16AB.Tag = "Details of Tax Deducted at source from salary [As per Form 16 issued by Employer(s)]"

        sprTxPayment.Tag = "Details of Advance Tax and Self Assessment Tax Payment"

        sprTDS16A.Tag = "Details of Tax Deducted at Source On Income other than than salary (As per Form16 issued by deductor)"

        spr80GA.Tag = "Donations entitled for 100% deduction without qualifying limit"
        spr80GB.Tag = "Donation entitled for 50% deduction without qualifying limit"
        spr80GC.Tag = "Donations entitled for 100% deduction subject to qualifying limit"
        spr80GD.Tag = "Donation entitled for 50% deduction subject to qualifying limit"

        sprSchBA.Tag = "Details of Bank Accounts held in India at any time during the previous year"
        ' The e-filing password is taken from AssesseeInfo only when no password is already set,
        ' and only if a row exists.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then strefilingPwd = dtAssesseeInfo.Rows(0).Item("eFilePwd").ToString
        End If

        ' Acknowledgement number and date come from the first ReturnInfo row of the Original
        ' return for this assessee and year. They stay unchanged when no row is found.
        strsql = "select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and Type='Original'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0).Item("AckNo").ToString
            strAckDate = dt1.Rows(0).Item("FilledOn").ToString
        End If

        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then
                ' The option must be exactly the text "True" to set blnNonAck; any other value
                ' leaves it as it was.
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0).Item("KeyValue").ToString = "True" Then
                    blnNonAck = True
                End If
            End If
        End If

        blnFormLoad = False
        ' "  /  /" is the mask's empty display, so a blank form date defaults to today in
        ' dd/MM/yyyy.
        If mskFormDate.Text = "  /  /" Then
            mskFormDate.Text = Format(Date.Now, "dd/MM/yyyy")
        End If

        ' This shared Control setting turns off cross-thread access checks for all controls in the
        ' application, not just this form.
        CheckForIllegalCrossThreadCalls = False
Exit_Renamed:
        Exit Sub
Err_Renamed:
        LogError("frmITR1 - Form_Load")
        ReportErrors()
        Resume Exit_Renamed
    End Sub

    Private Sub TextBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.MouseEnter
        ToolTip1.SetToolTip(Me.txtFirstName, "First Name")
    End Sub

    Private Sub TextBox3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMiddleName.MouseEnter
        ToolTip1.SetToolTip(Me.txtMiddleName, "Middle Name")
    End Sub

    Private Sub TextBox4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.MouseEnter
        ToolTip1.SetToolTip(Me.txtLastName, "Last Name")
    End Sub

    Private Sub ToolTip1_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ToolTip1.Draw
        ' Renders the tooltip with the default background, border and text drawing, in that order,
        ' so the text sits on top of the background.
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub
End Class
