' Drives a form for an ITR-1U return: it loads the assessee, tax and option tables, then fills its
' grids and tab controls either from a saved return file or from the computation database, and
' maps function keys to the toolbar actions. The shared flag blnLoadFormITR is held True while
' loading and set back to False once filling ends. ClearForm empties every grid and tab control.
' Closing the form reads the return file for the assessee's file number. Any error during load is
' logged and reported, and the rest of the load is skipped.
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml
Imports FarPoint.Win.Spread
Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

#Region "Delaration"
#End Region

    ''' <summary>
    ''' Uses two ways of emptying a grid: ClearRange over the non-empty extent wipes cell data but
    ''' keeps the rows, while setting RowCount to 0 and then back drops every row and rebuilds blank
    ''' ones; for example sprTCS ends with exactly 2 empty rows.
    ''' </summary>
    Private Sub ClearForm()
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)
        sprTDS16AB_Sheet1.ClearRange(0, 0, sprTDS16AB_Sheet1.NonEmptyRowCount, sprTDS16AB_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)

        sprTCS_Sheet1.RowCount = 0
        sprTCS_Sheet1.RowCount = 2
        sprTDS26QC_Sheet1.RowCount = 0
        sprTDS26QC_Sheet1.RowCount = 2
        ' sprExemptIncome is cleared here and also rebuilt below, so it ends with a single blank
        ' row.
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
        sprExemptIncome_Sheet1.RowCount = 0
        sprExemptIncome_Sheet1.RowCount = 1
        spr80GGA_Sheet1.RowCount = 0
        spr80GGA_Sheet1.RowCount = 1
        sprSchDI_Sheet1.RowCount = 0
        sprSchDI_Sheet1.RowCount = 1

        ' Tab page controls are emptied through ClearControlText, one page at a time.
        For Each ctlTab As TabPage In ITRTab.TabPages
            ClearControlText(ctlTab)
        Next
    End Sub
    ''' <summary>
    ''' Needs at least one row in dtAssesseeInfo; its first row's File_No picks the file to read.
    ''' </summary>
    Private Sub frmITR1_FormClosing(sender As Object, e As FormClosingEventArgs)
        Dim objclsreturnfile As New clsReturnFile
        objclsreturnfile.ReadFile(dtAssesseeInfo.Rows(0)("File_No").ToString)
    End Sub

    ''' <summary>
    ''' Each key calls the same handler as the matching button, passing the key event through; F9 is
    ''' matched but does nothing.
    ''' </summary>
    Private Sub frmITR1_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            Call PicFillFrmComputation_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            Call PicSave_Click(sender, e)
        ElseIf e.KeyCode = Keys.F4 Then
            Call PicValidateData_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            Call PicNonEReturnAckno_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            Call PicGenerateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            Call picValidateXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            Call PicPreview_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
        ElseIf e.KeyCode = Keys.F10 Then
            Call PicImportXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            Call PicUploadReturn_Click(sender, e)
        ElseIf e.KeyCode = Keys.F12 Then
            Call PicDSC_Click(sender, e)
        End If
    End Sub

    Private Sub ITR1_Load(sender As System.Object, e As System.EventArgs)
        ' Any error jumps to ErrPart, which logs and reports it and resumes at ExitPart, so the
        ' steps after the failing line are skipped.
        On Error GoTo ErrPart

        Me.MdiParent = frmMain
        Me.WindowState = FormWindowState.Maximized
        blnLoadFormITR = True
        AddExemptIteminList()
        cboReturnType.SelectedIndex = 0
        cboState.Items.AddRange(arrStateList)
        ' Keeps only the first four characters of strAY.
        strAssessmentYear = Mid(strAY, 1, 4)
        ' One combo cell type listing the states is shared by column 3 of all four donation grids.
        Dim ct As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        ct.Items = arrStateList
        ct.ListOffset = 0
        ct.ListWidth = 0
        ct.MaxDrop = 10
        spr80GA_Sheet1.Columns(3).CellType = ct
        spr80GB_Sheet1.Columns(3).CellType = ct
        spr80GC_Sheet1.Columns(3).CellType = ct
        spr80GD_Sheet1.Columns(3).CellType = ct

        ' The queries are built by concatenation; the AY value is wrapped in quotes, the assessee
        ' number is not.
        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssesseeInfo = GetTable(strsql)
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = GetTable(strsql)
        strsql = "Select * from ITOptions"
        dtOption = GetTable(strsql)
        GetSharedFolderPath()
        ' Default saved-return path under DBPath\ITR, named from the form code, assessee number
        ' and AY, with no extension.
        streReturnFile = DBPath & "\ITR\" & "ITR-1U " & intAssesseeNo & " " & strAY

        '-------- Import the return if ITR import is required
        If blnImportITR Then
            Dim di As New IO.DirectoryInfo(Application.StartupPath & "\ImportXML")
            Dim aryFi As IO.FileInfo() = di.GetFiles("*.xml")
            Dim fi As IO.FileInfo
            fi = aryFi.First
            blnLoadFormITR = True
            Call ImportITRReturn(fi.FullName)
            btnSaveToComputation_Click(Nothing, Nothing)
            End
        End If

        'Save File in DB
        If blnSaveinDB Then
            Dim objclsSaveXML As New clsSaveXMLtoDB
            objclsSaveXML.OpenDBfiles("ITR1U", ".xml")
            If objclsSaveXML.isfileAvailable Then
                streReturnFile = objclsSaveXML.sFilePath
            End If
        End If

        ' Dir returns an empty string when the file is absent, so a saved return takes precedence
        ' over the computation data.
        If Dir(streReturnFile) <> "" Then
            Call ImportITRReturn(streReturnFile)
            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = Color.Blue
            Call FillFromDataBase()
            ' The return-type change handler is attached only in the computation branch, after
            ' filling, so the initial fill does not raise it.
            AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        End If

        blnLoadFormITR = False
        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        sprDeduction.Tag = "Deduction under Chapter VIA Section"
        sprSchBA.Tag = "Sch BA - Details of Bank Accounts held in India at any time during the previous year"
        sprTCS.Tag = "Sch TCS Details of Tax Collected at Source  :"
        spr80GA.Tag = "Donations entitled for 100% deduction without qualifying limit"
        spr80GB.Tag = "Donation entitled for 50% deduction without qualifying limit"
        spr80GC.Tag = "Donations entitled for 100% deduction subject to qualifying limit"
        spr80GD.Tag = "Donation entitled for 50% deduction subject to qualifying limit"

        ' The e-filing password is taken from the assessee row only when none is set yet and a row
        ' exists.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                Dim drwAssesseeInfo As DataRow
                drwAssesseeInfo = dtAssesseeInfo.Rows(0)
                strefilingPwd = drwAssesseeInfo("eFilePwd").ToString
            End If
        End If
        ' blnNonAck is set only when the DonotOpenAck option holds the exact text "True"; any
        ' other value leaves it unchanged.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0)("KeyValue").ToString = "True" Then
                    blnNonAck = True
                End If
            End If
        End If

        cboITRUpdatingInc.Text = "ITR1"
ExitPart:
        Exit Sub
ErrPart:
        Call LogError("frmITR1U - Form_Load()")
        ReportErrors()
        Resume ExitPart
    End Sub

    ''' <summary>
    ''' The tooltip is attached to the named text box regardless of sender.
    ''' </summary>
    Private Sub TextBox2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolTip1.SetToolTip(txtFirstName, "First Name")
    End Sub

    Private Sub TextBox3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolTip1.SetToolTip(txtMiddleName, "Middle Name")
    End Sub

    Private Sub TextBox4_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolTip1.SetToolTip(txtLastName, "Last Name")
    End Sub

    ''' <summary>
    ''' Owner-drawn tooltip that draws the default background, border and text.
    ''' </summary>
    Private Sub ToolTip1_Draw(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs)
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub

End Class
