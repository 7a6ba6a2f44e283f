' Drives an income tax return entry form built from FarPoint spreadsheets, text boxes and combo
' boxes, all shared as Friend fields of the partial class. On load it attaches state and country
' drop-down cell types to many sheet columns and labels the MAT credit years from the assessment
' year. It then reads the assessee and tax rows from the database and fills the form in one of two
' ways: from a saved XML return file through ImportFromXML, or from computation data.
' ImportFromXML hands one namespace manager to a long chain of per-schedule import routines,
' reruns the totals handlers, and writes the imported IAS detail rows back to the database.
' Function keys F2 to F11 call the same handlers as the toolbar pictures.
Imports System.IO
Imports System.Xml
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Math
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtOSTermDeposit As System.Windows.Forms.TextBox
    Friend WithEvents Label349 As System.Windows.Forms.Label
    Friend WithEvents Label377 As System.Windows.Forms.Label
    Friend WithEvents Label421 As System.Windows.Forms.Label
    ''' <summary>
    ''' Group box and OK button for the salary, bonus, commission, interest and other break-up text
    ''' boxes declared with it.
    ''' </summary>
    Friend WithEvents grbOtherInc As System.Windows.Forms.GroupBox
    Friend WithEvents btnBPOk As System.Windows.Forms.Button
    Friend WithEvents txtBPOther As System.Windows.Forms.TextBox
    Friend WithEvents txtBPInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtBPCommission As System.Windows.Forms.TextBox
    Friend WithEvents txtBPBonus As System.Windows.Forms.TextBox
    Friend WithEvents txtBPSalary As System.Windows.Forms.TextBox
    Friend WithEvents Label422 As System.Windows.Forms.Label
    Friend WithEvents Label423 As System.Windows.Forms.Label
    Friend WithEvents Label426 As System.Windows.Forms.Label
    Friend WithEvents Label427 As System.Windows.Forms.Label
    Friend WithEvents Label428 As System.Windows.Forms.Label
    Friend WithEvents btnSaveToComputation As System.Windows.Forms.Button

    ''' <summary>
    ''' Requires dtAssesseeInfo to hold at least one row, since File_No is read from Rows(0). It is
    ''' filled during Load, so closing after a load that failed before that query would throw here.
    ''' </summary>
    Private Sub frmITR6_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A new clsReturnFile is created on every close, and ReadFile is given the assessee's
        ' File_No.
        Dim objResturnFile As clsReturnFile
        objResturnFile = New clsReturnFile
        objResturnFile.ReadFile(dtAssesseeInfo.Rows(0)("File_No").ToString)
    End Sub

#Region "load"

    ''' <summary>
    ''' Each key from F2 to F11 calls one toolbar click handler directly and passes the KeyEventArgs
    ''' along as the handler's event args. Other keys are ignored.
    ''' </summary>
    Private Sub frmITR6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
    Private Sub frmITR6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens as a maximised MDI child of frmMain.
        Me.MdiParent = frmMain
        Me.WindowState = FormWindowState.Maximized

        AddExemptIteminList()

        ' blnLoadFormITR stays True for the whole load sequence and is cleared only near the end,
        ' after the form has been filled from XML or from the database.
        blnLoadFormITR = True
        blnAutoCalculate = False
        txtAY.Text = strAY.Trim
        ' Takes the first four characters of the assessment year, so "2018-19" gives "2018".
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        cboReturnType.SelectedIndex = 0

        Label163.Text = "1.  Tax under section 115JB in assessment year '" & strAY.ToString & "' (1d of Part-B-TTI)                                                                                                                  1"
        Label136.Text = "2.  Tax under other provisions of the Act in assessment year '" & strAY.ToString & "' (2f of Part-B-TTI)                                                                                           2"
        Label229.Text = "Part A- P && L :  Profit  and Loss Account  for the Financial Year "

        cboState.Items.AddRange(arrStateList)
        ' A single ComboBoxCellType instance is shared by every state column below. It is
        ' editable, so a user can type a value that is not in arrStateList.
        Dim ctComboStateBF As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        With ctComboStateBF
            .Items = arrStateList
            .MaxDrop = 10
            .ListOffset = 0
            .ListWidth = 0
            .Editable = True
        End With
        spr80GA_Sheet1.Columns(3).CellType = ctComboStateBF
        spr80GB_Sheet1.Columns(3).CellType = ctComboStateBF
        spr80GC_Sheet1.Columns(3).CellType = ctComboStateBF
        spr80GD_Sheet1.Columns(3).CellType = ctComboStateBF

        sprHoldingStatus_Sheet1.Columns(5).CellType = ctComboStateBF
        sprBusiness_Sheet1.Columns(5).CellType = ctComboStateBF
        sprKeyPersons_Sheet1.Columns(5).CellType = ctComboStateBF

        sprShareHolder_Sheet1.Columns(4).CellType = ctComboStateBF
        sprOwnership_Sheet1.Columns(4).CellType = ctComboStateBF
        ' For house property the state list goes on row 2, not on a column.
        sprHouseProperty_Sheet1.Rows(2).CellType = ctComboStateBF


        Dim ctComboCountryBF As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        With ctComboCountryBF
            .Items = arrCountryList
            .MaxDrop = 10
            .ListOffset = 0
            .ListWidth = 0
            .Editable = True
        End With
        sprITR2SchdFSI_Sheet1.Columns(0).CellType = ctComboCountryBF
        sprITR2SchdTR_Sheet1.Columns(0).CellType = ctComboCountryBF
        sprSchITR2FAA_Sheet1.Columns(0).CellType = ctComboCountryBF
        sprITR2SchFAB_Sheet1.Columns(0).CellType = ctComboCountryBF
        sprITR2SchFAC_Sheet1.Columns(0).CellType = ctComboCountryBF
        sprITR2SchFAD_Sheet1.Columns(0).CellType = ctComboCountryBF
        sprITR2SchFAF_Sheet1.Columns(0).CellType = ctComboCountryBF
        sprITR2SchFAG_Sheet1.Columns(0).CellType = ctComboCountryBF
        sprSTCG4_Sheet1.Columns(2).CellType = ctComboCountryBF
        sprDeduct9_Sheet1.Columns(2).CellType = ctComboCountryBF
        sprOS2_Sheet1.Columns(2).CellType = ctComboCountryBF
        sprBankForeign_Sheet1.Columns(2).CellType = ctComboCountryBF
        sprShareHolder_Sheet1.Columns(7).CellType = ctComboCountryBF
        sprKeyPersons_Sheet1.Columns(8).CellType = ctComboCountryBF
        sprHoldingStatus_Sheet1.Columns(8).CellType = ctComboCountryBF
        sprBusiness_Sheet1.Columns(7).CellType = ctComboCountryBF
        sprShareHolder_Sheet1.Columns(7).CellType = ctComboCountryBF
        sprOwnership_Sheet1.Columns(7).CellType = ctComboCountryBF
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY    'First Column of SchUD should be current Assmnt_Year

        ' Worked example for strAY "2018-19": the first pass writes Str(2017) & "-" &
        ' Right(Str(2018), 2) into row 9. Str adds a leading space, so the text is " 2017-18".
        ' Each pass moves both years back by one, so row 0 ends up as " 2008-09". Rows 0 to 9
        ' therefore hold the ten earlier years in ascending order, and row 10 holds the current
        ' year.
        Dim iCurrentYrLess1 As Integer = CInt(Val(strAY.Split("-"c).ElementAt(0)) - 1)
        Dim iCurrentYrMore1 As Integer = iCurrentYrLess1 + 1
        Dim iRow As Integer
        For iRow = 9 To 0 Step -1
            sprMATC_Sheet1.Cells(iRow, 1).Text = Str(iCurrentYrLess1) & "-" & Microsoft.VisualBasic.Right(Str(iCurrentYrMore1), 2)
            iCurrentYrLess1 -= 1
            iCurrentYrMore1 -= 1

        Next
        sprMATC_Sheet1.Cells(10, 1).Text = strAY.ToString & " enter 1-2 if 1>2 else enter zero"
        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)

        TextBackColor(Panel1)
        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)

        For Each tp In TabControl1.TabPages
            tp.AutoScroll = True
            SetTextBoxFont(tp)
        Next


        ' dtTaxDetails is limited to this assessee and assessment year, while dtAssesseeInfo is
        ' matched on assessee number only. dtOption holds every row of ITOptions.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = GetTable(strsql)
        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & "" & ""
        dtAssesseeInfo = GetTable(strsql)
        strsql = "Select * from ITOptions"
        dtOption = GetTable(strsql)

        GetSharedFolderPath()
        ' Default saved-return path is DBPath\ITR\ITR-6 followed by the assessee number and the
        ' assessment year. It may be replaced below when returns are kept in the database.
        streReturnFile = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY
        ' Import mode takes the first .xml file in the ImportXML folder under the startup path and
        ' fills the form from it. It then saves to computation and ends the whole application, so
        ' nothing after this block runs. fi.First throws if the folder holds no XML file.
        If blnImportITR Then
            Dim importDir = New System.IO.DirectoryInfo(Application.StartupPath & "\ImportXML")
            Dim fi As FileInfo() = importDir.GetFiles("*.xml")
            Dim myXMLfile As FileInfo = fi.First
            blnLoadFormITR = True
            ImportFromXML(myXMLfile.FullName)
            btnSaveToComputation_Click(Nothing, Nothing)
            End
        End If
        AddBusinessCode()

        ' When blnSaveinDB is set and clsSaveXMLtoDB reports a file as available, that file's path
        ' takes the place of the default path.
        If blnSaveinDB Then
            Dim DBfile As New clsSaveXMLtoDB
            DBfile.OpenDBfiles("ITR6", ".xml")
            If DBfile.isfileAvailable Then
                streReturnFile = DBfile.sFilePath
            End If
        End If

        ' Dir returns an empty string when the file does not exist. A saved return is therefore
        ' imported whenever one exists, and otherwise the form is filled from the database. Only
        ' the database branch recolours the tab text boxes and attaches the return-type change
        ' handler.
        If Dir(streReturnFile) <> "" Then
            ImportFromXML(streReturnFile)
            lblFillFrom.Text = "Filled from Saved Data" : lblFillFrom.ForeColor = Color.Red
        Else

            lblFillFrom.Text = "Filled from Computation" : lblFillFrom.ForeColor = Color.Blue


            FillFromDataBase()
            For Each ctrl In TabControl1.TabPages
                TextBackColor(ctrl)
            Next
            AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        End If
        blnLoadFormITR = False
        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtAssesseeName.Text)
        ' The e-filing password is taken from the assessee record only when it has not already
        ' been set elsewhere.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                strefilingPwd = dtAssesseeInfo.Rows(0)("eFilePwd").ToString
            End If
        End If

        ' Only the acknowledgement number and filing date of the Original return for this year are
        ' read. When there are several matches, the first row is used.
        strsql = "select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and Type='Original'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0)("AckNo").ToString
            strAckDate = dt1.Rows(0)("FilledOn").ToString
        End If
        ' Automatic calculation is switched on only when a tax-details row exists and its
        ' BussIncome is zero. A blank or non-numeric value also counts as zero, because Val
        ' returns 0 for it.
        If dtTaxDetails.Rows.Count > 0 Then
            If Val(dtTaxDetails.Rows(0)("BussIncome").ToString) = 0 Then
                blnAutoCalculate = True
            End If
        End If
        ' The background worker runs the non-e-return acknowledgement handler off the UI thread.
        ' Cross-thread checks are turned off for the whole Control class, which lets that handler
        ' touch form controls without raising an exception.
        AddHandler bw.DoWork, AddressOf bw_DoWork
        Control.CheckForIllegalCrossThreadCalls = False

        If dsApplicationSetting.Tables(0).Select("KeyName ='AutoCalculatrDEP'").Length > 0 Then


            ' KeyValue is compared with the string "True", so any other value leaves the check box
            ' as it was set in the designer.
            If dsApplicationSetting.Tables(0).Select("KeyName ='AutoCalculatrDEP'")(0)("KeyValue") = "True" Then
                chkAutoCalculatrDEM.Checked = True
            End If
        End If
    End Sub
    Private Sub bw_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        PicNonEReturnAckno_Click(sender, e)
    End Sub
    ''' <summary>
    ''' On Error Resume Next means a failing step moves straight on to the next statement with no
    ''' message. A missing or malformed schedule therefore does not stop the rest of the schedules
    ''' from importing.
    ''' </summary>
    Private Sub ImportFromXML(ByVal FileName As String)
        On Error Resume Next
        ' Existing IAS detail rows for this assessee and financial year are removed first, so an
        ' import never adds to earlier rows.
        strsql = "Delete from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "' "
        RunSql(strsql)
        ' The IAS grid is widened to five columns while importing. Columns 2 and 3 carry the
        ' header and account type that are written to the database below.
        sprIASDetails_Sheet1.Columns.Count = 5
        Dim myxml As New XmlDocument
        ' Clearing XmlResolver stops Load from fetching external DTDs or entities referenced by
        ' the file.
        myxml.XmlResolver = Nothing
        myxml.Load(FileName)
        ' Every import routine receives the same "ITRForm:" prefix string and the same namespace
        ' manager, which binds that prefix to the Corpmaster namespace. This lets the routines
        ' build prefixed XPath queries.
        Dim ITRForms As String = "ITRForm:"
        Dim nmgr As New XmlNamespaceManager(myxml.NameTable)
        nmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/Corpmaster")
        ImportPartA_GEN1(myxml, ITRForms, "PartA_GEN1", nmgr)
        ImportPartA_GEN2For6(myxml, ITRForms, "PartA_GEN2For6", nmgr)
        ImportPARTA_BS(myxml, ITRForms, "PARTA_BSFor6FrmAY13", nmgr)
        ImportPARTA_IndBS(myxml, ITRForms, "PARTA_BSIndAS", nmgr)
        ImportPartA_PL(myxml, ITRForms, "PARTA_PL", nmgr)
        ImportPartA_IndPL(myxml, ITRForms, "PARTA_PLIndAS", nmgr)
        ImportPartA_OI(myxml, ITRForms, "PARTA_OI", nmgr)
        ImportPARTA_QD(myxml, ITRForms, "PARTA_QD", nmgr)
        ImportVerification(myxml, ITRForms, "Verification", nmgr)
        ImportScheduleHP(myxml, ITRForms, "ScheduleHP", nmgr)
        ImportITR6ScheduleBP(myxml, ITRForms, "CorpScheduleBP", nmgr)
        ImportScheduleDPM(myxml, ITRForms, "ScheduleDPM", nmgr)
        ImportScheduleDOA(myxml, ITRForms, "ScheduleDOA", nmgr)
        ImportScheduleDEP_DCG(myxml, ITRForms, nmgr)
        ImportScheduleESR(myxml, ITRForms, "ScheduleESR", nmgr)
        ' The capital gains section is read from the element named ScheduleCGFor23.
        ImportScheduleCGFor6(myxml, ITRForms, "ScheduleCGFor23", nmgr)

        ImportScheduleOS(myxml, ITRForms, "ScheduleOS", nmgr)
        ImportScheduleCYLA(myxml, ITRForms, "ScheduleCYLA", nmgr)
        ImportScheduleBFLA(myxml, ITRForms, "ScheduleBFLA", nmgr)
        ImportScheduleCFL(myxml, ITRForms, "ScheduleCFL", nmgr)
        ImportITR6ScheduleUD(myxml, ITRForms, "ITR4ScheduleUD", nmgr)
        ImportSchedule10AA(myxml, ITRForms, "Schedule10AA", nmgr)
        ImportSchedule80G(myxml, ITRForms, "Schedule80G", nmgr)
        ImportSchedule80_IA(myxml, ITRForms, "Schedule80_IA", nmgr)
        ImportSchedule80_IB(myxml, ITRForms, "Schedule80_IB", nmgr)
        ImportSchedule80_IC(myxml, ITRForms, "Schedule80_IC", nmgr)

        ImportScheduleVIA(myxml, ITRForms, "ScheduleVIA", nmgr)
        ImportScheduleSI(myxml, ITRForms, "ScheduleSI", nmgr)
        ImportScheduleEI_PTI(myxml, ITRForms, "ScheduleEI", nmgr)
        ImportScheduleIT(myxml, ITRForms, "ScheduleIT", nmgr)
        ImportScheduleMAT(myxml, ITRForms, "ScheduleMAT", nmgr)
        ImportScheduleMATC(myxml, ITRForms, "ScheduleMATC", nmgr)
        ImportDDT(myxml, ITRForms, "ScheduleDDT", nmgr)
        ImportBBS(myxml, ITRForms, "ScheduleBBS", nmgr)
        ImportScheduleTDS2(myxml, ITRForms, "ScheduleTDS2", nmgr)
        ImportScheduleTDS3(myxml, ITRForms, "ScheduleTDS3", nmgr)

        ImportScheduleTCS(myxml, ITRForms, "ScheduleTCS", nmgr)
        ImportItrScheduleFsiAy2014(myxml, ITRForms, "ItrScheduleFsiAy2014", nmgr)
        ImportScheduleTR1(myxml, ITRForms, "ScheduleTR1", nmgr)
        ImportScheduleFA(myxml, ITRForms, "ScheduleFA", nmgr)
        ImportScheduleGST(myxml, ITRForms, "ScheduleGST", nmgr)
        ImportScheduleFD(myxml, ITRForms, "ScheduleFD", nmgr)

        ' After the schedules are loaded, each totals handler is called with a synthetic change at
        ' cell (0,0) so that its sheet recomputes from the imported rows. These calls come before
        ' Part B-TI and Part B-TTI are imported.
        sprIncChargebleIT3_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0))
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        ImportPartB_TI(myxml, ITRForms, "PartB-TI", nmgr)
        ImportPartB_TTI(myxml, ITRForms, "PartB_TTI", nmgr)


        ' This runs only when the import put at least one non-empty row into the IAS grid. The
        ' rows are deleted again, and the Select is run afterwards only to get an empty table with
        ' the right columns before the new rows are added.
        If sprIASDetails_Sheet1.NonEmptyRowCount > 0 Then
            strsql = "Delete from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "'"

            RunSql(strsql)
            strsql = "Select * from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "'"
            Dim dtITR6IASDetail As DataTable = GetTable(strsql)
            Dim drITR6IASDetail As DataRow
            ' Column mapping: cell 0 goes to Discription, 1 to Amount, 2 to Header and 3 to
            ' AccountType. Val turns a blank amount into 0.
            For iRow As Short = 0 To sprIASDetails_Sheet1.NonEmptyRowCount - 1
                drITR6IASDetail = dtITR6IASDetail.NewRow
                drITR6IASDetail.Item("AssesseeNo") = intAssesseeNo.ToString
                drITR6IASDetail.Item("FY") = strFY
                drITR6IASDetail.Item("Header") = sprIASDetails_Sheet1.Cells(iRow, 2).Text
                drITR6IASDetail.Item("AccountType") = sprIASDetails_Sheet1.Cells(iRow, 3).Text
                drITR6IASDetail.Item("Discription") = sprIASDetails_Sheet1.Cells(iRow, 0).Text
                drITR6IASDetail.Item("Amount") = Val(sprIASDetails_Sheet1.Cells(iRow, 1).Value)

                dtITR6IASDetail.Rows.Add(drITR6IASDetail)
            Next
            ' UpdateDataSet receives the same Select text, which presumably lets it write the
            ' added rows back to ITR6IASDetail.
            UpdateDataSet(strsql, dtITR6IASDetail)
        Else
            ' With nothing imported, the grid goes back to two columns. Setting RowCount to zero
            ' first clears any leftover cells before two empty rows are recreated.
            sprIASDetails_Sheet1.Columns.Count = 2
            sprIASDetails_Sheet1.RowCount = 0
            sprIASDetails_Sheet1.RowCount = 2
        End If


    End Sub
#End Region


End Class
