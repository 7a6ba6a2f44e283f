' Sets up and fills an income tax return form for the current assessee and assessment year, shown
' as a maximized MDI child of frmMain. Load attaches dropdown cell types to many spreadsheet
' grids, reads TaxDetails, AssesseeInfo and ITOptions into shared tables, then fills the form from
' a saved XML return if one exists or from the database otherwise. Function keys F2 to F11 call
' the same click handlers used elsewhere on the form. FormClosing depends on dtAssesseeInfo having
' been filled by Load.
Imports System.ComponentModel
Imports System.IO

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtBPBonus As System.Windows.Forms.TextBox
    Friend WithEvents txtBPSalary As System.Windows.Forms.TextBox
    Friend WithEvents Label354 As System.Windows.Forms.Label
    Friend WithEvents Label353 As System.Windows.Forms.Label
    Friend WithEvents Label352 As System.Windows.Forms.Label
    Friend WithEvents Label351 As System.Windows.Forms.Label
    Friend WithEvents Label350 As System.Windows.Forms.Label
    Friend WithEvents btnBPOk As System.Windows.Forms.Button
    Friend WithEvents btnSavePL As System.Windows.Forms.Button
    Friend WithEvents cboCapacity As System.Windows.Forms.ComboBox
    Friend WithEvents txtOSotherinterest As System.Windows.Forms.TextBox
    Friend WithEvents txtOSTaxRefund As System.Windows.Forms.TextBox
    Friend WithEvents txtOSTermDeposit As System.Windows.Forms.TextBox
    Friend WithEvents txtOSbnksaving As System.Windows.Forms.TextBox
    Friend WithEvents Label355 As System.Windows.Forms.Label
    Friend WithEvents Label356 As System.Windows.Forms.Label
    Friend WithEvents Label357 As System.Windows.Forms.Label
    Friend WithEvents Label358 As System.Windows.Forms.Label
    Friend WithEvents chkAutoCalculatrDEM As System.Windows.Forms.CheckBox
    Friend WithEvents txtSITotInc As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveToComputation As System.Windows.Forms.Button

    ''' <summary>
    ''' Passes the file number from the first AssesseeInfo row read during Load to
    ''' clsReturnFile.ReadFile; an empty table makes Rows(0) throw here.
    ''' </summary>
    Private Sub frmITR3_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim objreturn As New clsReturnFile
        objreturn.ReadFile(dtAssesseeInfo.Rows(0)("File_No").ToString)
    End Sub
    ''' <summary>
    ''' Each function key from F2 to F11 maps to exactly one handler, which gets the key event args
    ''' in place of click args; any other key does nothing.
    ''' </summary>
    Private Sub frmITR3_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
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
            PicPrint_Click(sender, e)
        ElseIf e.KeyCode = Keys.F10 Then
            PicImportXML_Click(sender, e)
        ElseIf e.KeyCode = Keys.F11 Then
            PicUploadReturn_Click(sender, e)
        End If
    End Sub

    Private Sub frmITR3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = frmMain
        WindowState = FormWindowState.Maximized
        AddExemptIteminList()
        ' Held True while the form is being filled and reset to False once loading finishes,
        ' further down in Load.
        blnLoadFormITR = True
        blnAutoCalculate = False
        txtAY.Text = strAY.Trim
        cboCivilCode.SelectedIndex = 1
        cboAccountant.SelectedIndex = 1
        cboReturnType.SelectedIndex = 0
        ' Keeps only the first four characters of the assessment year text, so a text starting
        ' with four digits yields just those digits; the balance sheet caption uses this value.
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        ' One editable combo cell type is shared by every state column below, so a value not in
        ' arrStateList can still be typed in, and up to 10 items show at once.
        Dim stategrid As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        stategrid.Items = arrStateList
        stategrid.MaxDrop = 10
        stategrid.ListOffset = 0
        stategrid.ListWidth = 0
        stategrid.Editable = True
        sprSalary_Sheet1.Columns(4).CellType = stategrid
        spr80GA_Sheet1.Columns(3).CellType = stategrid
        spr80GB_Sheet1.Columns(3).CellType = stategrid
        spr80GC_Sheet1.Columns(3).CellType = stategrid
        spr80GD_Sheet1.Columns(3).CellType = stategrid
        sprImmovableAsset_Sheet1.Columns(6).CellType = stategrid
        sprAOPDetails_Sheet1.Columns(7).CellType = stategrid
        ' On the house property sheet the state list is set on a whole row, not a column; the
        ' country list is set on row 19 of the same sheet the same way.
        sprHouseProperty_Sheet1.Rows(2).CellType = stategrid


        Dim countrygrid As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        countrygrid.Items = arrCountryList
        countrygrid.MaxDrop = 10
        countrygrid.ListOffset = 0
        countrygrid.ListWidth = 0
        countrygrid.Editable = True
        sprITR2SchdFSI_Sheet1.Columns(0).CellType = countrygrid
        sprITR2SchdTR_Sheet1.Columns(0).CellType = countrygrid
        sprSchITR2FAA_Sheet1.Columns(0).CellType = countrygrid
        sprITR2SchFAB_Sheet1.Columns(0).CellType = countrygrid
        sprITR2SchFAC_Sheet1.Columns(0).CellType = countrygrid
        sprITR2SchFAD_Sheet1.Columns(0).CellType = countrygrid
        sprITR2SchFAF_Sheet1.Columns(0).CellType = countrygrid
        sprITR2SchFAG_Sheet1.Columns(0).CellType = countrygrid
        sprITR2SchFAE_Sheet1.Columns(10).CellType = countrygrid
        sprSTCG4_Sheet1.Columns(2).CellType = countrygrid
        sprDeduct9_Sheet1.Columns(2).CellType = countrygrid
        sprOS2_Sheet1.Columns(2).CellType = countrygrid
        sprImmovableAsset_Sheet1.Columns(7).CellType = countrygrid
        sprAOPDetails_Sheet1.Columns(8).CellType = countrygrid
        sprBankForeign_Sheet1.Columns(2).CellType = countrygrid
        sprHouseProperty_Sheet1.Rows(19).CellType = countrygrid

        lblBS.Text = "PartA-BS  BALANCE SHEET AS ON 31st DAY OF MARCH," & strAssessmentYear.ToString & " OF THE PROPRIETORY BUSINESS OR PROFESSION"
        lblPL.Text = "Part A- P && L :  Profit  and Loss Account  for the Financial Year " & strFY.ToString()
        sprPLAccount_Sheet1.Cells(145, 2).Text = "In a case where regular books of account of business or profession are not maintained," & _
            "furnish the following information for previous year " & strFY.ToString() & " in respect of business or profession"
        cboReturnType.Text = "Original"
        TextBackColor(Panel1)
        AddBusinessCode()
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY.ToString

        ' Makes every tab page scrollable, so large grids can still be reached inside the
        ' maximized form.
        For Each ctrlTab In TabControl1.TabPages
            CType(ctrlTab, TabPage).AutoScroll = True
        Next

        Me.cboState.Items.AddRange(arrStateList)

        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)
        ' Tax details are limited to this assessee and assessment year; the business income test
        ' near the end of Load reads the first row.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = Connect.GetTable(strsql)

        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssesseeInfo = Connect.GetTable(strsql)
        strsql = "Select * from ITOptions"
        dtOption = Connect.GetTable(strsql)
        GetSharedFolderPath()
        ' Default saved-return path: the ITR folder under DBPath, named from the return type,
        ' assessee number and assessment year, with no extension.
        streReturnFile = DBPath & "\ITR\" & "ITR-3 " & intAssesseeNo & " " & strAY & ""
        ' Import mode loads the first .xml file in the ImportXML folder under the startup path,
        ' saves it to the computation, and then End stops the whole application, so nothing after
        ' this block runs. If the folder has no .xml files, First throws.
        If blnImportITR = True Then
            Dim objImportXMLFolder As New DirectoryInfo(Application.StartupPath & "\ImportXML")
            Dim ImportXMLInfo As FileInfo() = objImportXMLFolder.GetFiles("*.xml")
            Dim ImportXMLFile As FileInfo = ImportXMLInfo.First
            blnLoadFormITR = True
            ImportFromXML(ImportXMLFile.FullName)
            btnSaveToComputation_Click(Nothing, Nothing)
            End
        End If
        ' When data is saved in the database, clsSaveXMLtoDB can supply another file path, which
        ' replaces the default only if isfileAvailable is True.
        If blnSaveinDB = True Then
            Dim ObjxmltoDB As New clsSaveXMLtoDB
            ObjxmltoDB.OpenDBfiles("ITR3", ".xml")
            If ObjxmltoDB.isfileAvailable = True Then
                streReturnFile = ObjxmltoDB.sFilePath
            End If
        End If
        ' Dir returns an empty string when the file does not exist. A saved return therefore takes
        ' priority over filling from the computation.
        If Dir(streReturnFile, FileAttribute.Normal) <> "" Then
            ImportFromXML(streReturnFile)
            lblFillFrom.Text = "Filled From Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = "Filled From Computation"
            lblFillFrom.ForeColor = Color.Blue
            ' The return type handler is attached only after FillFromDataBase, so filling the form
            ' does not raise it through this subscription.
            FillFromDataBase()
            For Each ctrl In TabControl1.TabPages
                TextBackColor(ctrl)
            Next
            AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        End If
        blnLoadFormITR = False
        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        ' The e-filing password is read from AssesseeInfo only when none is held yet and the
        ' assessee row exists.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                strefilingPwd = dtAssesseeInfo.Rows(0).Item("eFilePwd").ToString()
            End If
        End If
        ' Only the Original return's acknowledgement number and filing date are read; if there is
        ' no such row, strAckNo and strAckDate keep their earlier values.
        strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'and Type='Original'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0).Item("AckNo").ToString()
            strAckDate = dt1.Rows(0).Item("FilledOn").ToString()
        End If
        ' Val gives 0 for zero, blank or non-numeric business income, and any of these turns
        ' auto-calculation on. Otherwise it stays False from earlier in Load.
        If dtTaxDetails.Rows.Count > 0 Then
            If Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) = 0 Then
                blnAutoCalculate = True
            End If
        End If

        If dtOption.Rows.Count > 0 Then
            ' blnNonAck is set only when the DonotOpenAck option exists and its value text is
            ' exactly "True"; it is never cleared here.
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0).Item("KeyValue").ToString = "True" Then
                    blnNonAck = True
                End If
            End If
        End If
        ' The worker's DoWork runs the acknowledgement handler on a background thread.
        ' Cross-thread control checks are turned off in the next line.
        AddHandler bwAck.DoWork, AddressOf bwAck_DoWork
        CheckForIllegalCrossThreadCalls = False
        ' The depreciation auto-calculate checkbox is ticked only when the AutoCalculatrDEP
        ' setting exists and equals "True"; otherwise it is left as it is.
        If dsApplicationSetting.Tables(0).Select("KeyName ='AutoCalculatrDEP'").Length > 0 Then
            If dsApplicationSetting.Tables(0).Select("KeyName ='AutoCalculatrDEP'")(0).Item("KeyValue") = "True" Then
                 chkAutoCalculatrDEM.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hands the worker's DoWorkEventArgs to the acknowledgement handler as its event args.
    ''' </summary>
    Private Sub bwAck_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        PicNonEReturnAckno_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Builds the business code dropdown for the first column of the business activity grid. Codes
    ''' stored for this assessee are used first, and all codes are used when the assessee has none.
    ''' </summary>
    Public Sub AddBusinessCode()
        Dim objBusinessCode As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        strsql = "SELECT Sector,SubSector,Code FROM BusinessNatureCode WHERE AssesseeNo = " & intAssesseeNo.ToString & " order by Sector"
        Dim dt1 As DataTable = Connect.GetTable(strsql)

        If dt1.Rows.Count = 0 Then
            strsql = "SELECT Sector,SubSector,Code FROM BusinessNatureCode order by Sector"
            dt1 = Connect.GetTable(strsql)
        End If

        ' A VB array bound is inclusive, so Count gives Count+1 slots. Slot 0 holds the header
        ' text and row i goes to slot i+1; with 3 rows the list has 4 entries.
        Dim arrCode(dt1.Rows.Count) As String
        arrCode(0) = ("    Sector     |    Sub Sector    |     Code  ")
        For i As Int16 = 0 To dt1.Rows.Count - 1 Step 1
            arrCode(i + 1) = dt1.Rows(i).Item("Sector").ToString & " | " & dt1.Rows(i).Item("SubSector").ToString & " | " & dt1.Rows(i).Item("Code").ToString
        Next i
        ' Editable like the state and country lists, so a code not in the list can still be typed
        ' in.
        objBusinessCode.Items = arrCode
        objBusinessCode.ListOffset = 0
        objBusinessCode.ListWidth = 0
        objBusinessCode.MaxDrop = 10
        objBusinessCode.Editable = True
        Me.sprBusinessActivity_Sheet1.Columns(0).CellType = objBusinessCode
    End Sub
End Class
