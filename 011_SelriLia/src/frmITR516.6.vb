' Windows form behind an income-tax return with spreadsheet schedules, with toolbar pictures and
' F2–F11 shortcuts to fill it from the computation, validate it, generate or import the return
' XML, and print an acknowledgement. On load it sets up combo lists and reads assessee, tax and
' option rows from the database. It then imports a previously saved return file if one exists, or
' else fills the form from the database. Text-box change handlers keep the remaining current-year
' losses in step with the losses entered. Generating XML runs a set of cross-schedule checks and
' gathers every warning into one message box.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Ordered list of eleven income-head keys, from house property through the capital-gain rate
    ''' bands to other sources and race-horse profit.
    ''' </summary>
    Dim StrDetails() As String = New String() {"HP", "BusProfExclSpecProf", "SpeculationIncome", _
                                                        "SpecifiedBusIncome", "STCG15Per", "STCG30Per", "STCGAppRate", _
                                                        "LTCG10Per", "LTCG20Per", "OthSrcExclRaceHorseLottery", "ProfitFrmRaceHorse"}
    Dim mcbBusinessCode As New MultiColumnComboBoxCellType
    Dim dtAssesseeInfo, dtTaxDetails As New DataTable

    Dim dt1 As DataTable
    ''' <summary>
    ''' Path of the saved return for this assessee and year, built in Load and possibly replaced by
    ''' the path from the database-backed store.
    ''' </summary>
    Dim streReturnFile As String
    Dim XmlDoc As New XmlDocument
    Dim strITRForm As String = "ITRForm:"
    Dim blnBPSetOff As Boolean = False
    ''' <summary>
    ''' Set in Load when the saved tax details show zero business income; stays False when there is
    ''' no tax-details row.
    ''' </summary>
    Dim blnAutoCalculate As Boolean = False
    Dim intM As Integer = 0

    ''' <summary>
    ''' Set from the DonotOpenAck option row in Load.
    ''' </summary>
    Dim blnNonAck As Boolean = False
    Dim dtOption As DataTable = New DataTable
    ''' <summary>
    ''' Order matters: the year and licence gates run first, then the XML is generated and checked
    ''' with mode 1, and only after that the cross-checks run. Any runtime error jumps to L1, is
    ''' logged and reported, and Resume L0 leaves the handler.
    ''' </summary>
    Private Sub PicGenerateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click
        On Error GoTo L1

        If TPITRMod1.strAY >= "2017-18" Then
            MsgBox("Retun form in Old Format of AY 2016-17. New ITR form for AY 2017-18 is not yet Notified from DIT. Once it notified, will be updated in s/w. ", vbInformation + vbOKOnly)
            Exit Sub
        End If
        If TPITRMod1.LicenseType <> "P" Then
            MsgBox("Contact Sample Tax Software Pvt. Ltd. to subscriber e-Return Support.", vbInformation)
            Exit Sub
        End If
        ' Cleared before GenerateXML so that this run is not treated as a save.
        blnSaveReturn = False
        GenerateXML("")
        CheckXMLFileForValidation(1)
        Dim strMsg As String = ""
        ' The duplicate-account lookup runs only for account numbers longer than five characters.
        ' Single quotes are doubled so the number stays inside the SQL literal.
        If Len(txtBankAcNumber.Text) > 5 Then
            strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Trim(txtBankAcNumber.Text).Replace("'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString() & ")"
            strMsg = Connect.Getsqlvalue(strsql, Nothing).ToString()
            ' A non-empty result means at least one other assessee has the same account number,
            ' and their name is placed in the warning.
            If strMsg <> "" Then strMsg = "* Bank A/C entered for Refund Details is also assign to Assessee.'" + strMsg.ToString() + "' please check." & vbCrLf
        End If
        ' Warns only when all six listed P&L and balance-sheet total cells read zero, since Val
        ' treats blank cells as 0.
        If Val(sprBalanceSheet_Sheet1.Cells(33, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(121, 7).Value) = 0 And _
            Val(sprBalanceSheet_Sheet1.Cells(124, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(125, 7).Value) = 0 And _
            Val(sprBalanceSheet_Sheet1.Cells(126, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(127, 7).Value) = 0 Then
            strMsg = strMsg & "* Please ensure that the relevant fields of Profit & Loss and Balance Sheet (if account not maintained) are filled, else Return of Income may be treated as defective u/s 139(9)." & vbCrLf
        End If

        ' Compares the P&L credited income with the sum of schedule BP rows 5, 6, 7 and 13 in
        ' column 5, and only when that sum is positive. For example, a sum of 120000 against a P&L
        ' figure of 100000 adds a warning that shows both amounts.
        If Val(sprPLAccount_Sheet1.Cells(26, 7).Value) <> (Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(13, 5).Value)) And _
        (Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(13, 5).Value)) > 0 Then
            strMsg = strMsg & "* Income/Receipts credited to P and L A/c have been Rs." & _
                Val(sprPLAccount_Sheet1.Cells(26, 7).Value).ToString() & " should be same as Schedule BP Sr.No (3 + 5) Rs." & _
                (Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(13, 5).Value)).ToString() & vbCrLf
        End If
        ' Each of the next three checks flags an amount deducted in schedule BP that is larger
        ' than the matching schedule total, so the deducted income is not fully offered there.
        If Val(sprSchBP_Sheet1.Cells(5, 5).Value) > Val(txtTotalAnnualLetableValue.Text) Then
            strMsg = strMsg & "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(5, 5).Value).ToString() & _
                "  should be fully offered in Schedule HP Rs. " & Val(txtTotalAnnualLetableValue.Text).ToString() & vbCrLf
        End If
        If Val(sprSchBP_Sheet1.Cells(7, 5).Value) > Val(txtTotalOtherSourcesIncome.Text) Then
            strMsg = strMsg & "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(7, 5).Value).ToString() & _
                "  should be fully offered in Schedule Other Sources Rs. " & Val(txtTotalOtherSourcesIncome.Text).ToString() & vbCrLf
        End If
        If Val(sprSchBP_Sheet1.Cells(13, 5).Value) > Val(txtISchEITotal.Text) Then
            strMsg = strMsg & "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(13, 5).Value).ToString() & _
                "  should be fully offered in Schedule EI Rs. " & Val(txtISchEITotal.Text).ToString() & vbCrLf
        End If
        ' All warnings collected above are shown together, and only if there is at least one.
        If strMsg <> "" Then MsgBox(strMsg, vbInformation)

L0:     Exit Sub
L1:     Dim strProcName As String = "frmITR516 - PicGenerateXML_Click"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub PicImportXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicImportXML.Click
        Dim dlg As New OpenFileDialog()
        dlg.DefaultExt = ".xml"
        dlg.Filter = "XML File (*.xml)|*.xml"
        ' Cancelling returns before ClearForm, so the data already on the form stays untouched.
        If dlg.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' The form is cleared first so values not present in the chosen XML do not linger.
        ClearForm()
        ImportFromXML(dlg.FileName)
        lblFillFrom.Text = "Form XML File"
        lblFillFrom.ForeColor = System.Drawing.Color.Blue

    End Sub

    Private Sub PicValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicValidateData.Click
        CheckXMLFileForValidation(0)
    End Sub

    Private Sub PicNonEReturnAckno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.Click
        Me.Cursor = Cursors.WaitCursor
        PopulateWordAcknowledgement16()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub picValidateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picValidateXML.Click
        ' Mode "5" and an empty path are passed straight through to SchemaValidation.
        SchemaValidation("5", "")
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        MdiParent = frmMain
    End Sub

    ''' <summary>
    ''' Clears every field and reloads from the database, so any unsaved edits on the form are
    ''' discarded.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click
        On Error GoTo L1
        Me.Cursor = Cursors.WaitCursor
        ClearForm()
        FillFromDataBase()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = System.Drawing.Color.Blue
L0:     Exit Sub
L1:     Dim strProcName As String = "frmITR4 - PicFillFrmComputation_Click"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Maps F2–F11 onto the toolbar handlers. The KeyEventArgs is passed on as their EventArgs. In
    ''' WinForms a form's KeyDown sees keys typed into child controls only when KeyPreview is on.
    ''' </summary>
    Private Sub frmITR516_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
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

    ''' <summary>
    ''' Runs the setup in a fixed order: defaults, combo cell types, database reads and per-tab
    ''' styling. After that it either loads the saved return or fills from the database, and then it
    ''' reads the password, the acknowledgement details and the options.
    ''' </summary>
    Private Sub frmITR516_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        MdiParent = frmMain
        Me.WindowState = FormWindowState.Maximized
        blnAutoCalculate = False
        txtAY.Text = strAY.Trim()
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        cboReturnType.SelectedIndex = 0
        cboFormType.SelectedIndex = 0
        cboStatus.SelectedIndex = 0
        cboSec44AAYesNo.SelectedIndex = 1
        cboSec44ABabYesNo.SelectedIndex = 1
        cboAccountant.SelectedIndex = 1
        cbo92E.SelectedIndex = 1
        cboMemberChange.SelectedIndex = 1
        ' Picks the return-code index from today's date. When the month is 7 or less and the day
        ' is below 31 it uses index 0, otherwise index 1. For example, a date in September gives
        ' index 1.
        If Date.Now.Month <= 7 And Date.Now.Day < 31 Then cboReturnCode.SelectedIndex = 0 Else cboReturnCode.SelectedIndex = 1

        ' One editable state drop-down showing ten rows is shared by column 3 of the four 80G
        ' sheets and the member sheet.
        Dim StateList As New ComboBoxCellType
        StateList.Items = arrStateList
        StateList.MaxDrop = 10
        StateList.ListOffset = 0
        StateList.ListWidth = 0
        StateList.Editable = True
        spr80GA_Sheet1.Columns(3).CellType = StateList
        spr80GB_Sheet1.Columns(3).CellType = StateList
        spr80GC_Sheet1.Columns(3).CellType = StateList
        spr80GD_Sheet1.Columns(3).CellType = StateList
        sprMemberInfo_Sheet1.Columns(3).CellType = StateList
        cboState.Items.AddRange(arrStateList)

        ' One editable country drop-down is shared by column 0 of the foreign-income and
        ' foreign-asset sheets and a few others.
        Dim combo As New ComboBoxCellType
        combo.Items = arrCountryList
        combo.MaxDrop = 10
        combo.ListOffset = 0
        combo.ListWidth = 0
        combo.Editable = True
        sprITR2SchdFSI_Sheet1.Columns(0).CellType = combo
        sprITR2SchdTR_Sheet1.Columns(0).CellType = combo
        sprSchITR2FAA_Sheet1.Columns(0).CellType = combo
        sprITR2SchFAB_Sheet1.Columns(0).CellType = combo
        sprITR2SchFAC_Sheet1.Columns(0).CellType = combo
        sprITR2SchFAD_Sheet1.Columns(0).CellType = combo
        sprITR2SchFAF_Sheet1.Columns(0).CellType = combo
        sprITR2SchFAG_Sheet1.Columns(0).CellType = combo
        ' ClearRange is called with dataOnly set to True, which wipes the cell contents but keeps
        ' formatting such as the cell type just assigned. The range spans only the non-empty rows
        ' and columns.
        sprITR2SchFAG_Sheet1.ClearRange(0, 0, sprITR2SchFAG_Sheet1.NonEmptyRowCount, sprITR2SchFAG_Sheet1.NonEmptyColumnCount, True)

        sprSTCG4_Sheet1.Columns(0).CellType = combo
        sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, True)

        sprDeduct9_Sheet1.Columns(0).CellType = combo
        sprOS2_Sheet1.Columns(0).CellType = combo
        lblBS.Text = "PartA-BS  BALANCE SHEET AS ON 31st DAY OF MARCH," & strAssessmentYear.ToString() & " OF THE PROPRIETORY BUSINESS OR PROFESSION"
        lblpl.Text = "Part A- P && L :  Profit  and Loss Account  for the Financial Year " & strFY.ToString()
        Label299.Text = "E.  Particulars of persons who were partners/ members in the firm/AOP/BOI or settlor/trustee/beneficiary in the trust on 31st day of March, " & Microsoft.VisualBasic.Left(strAY, 4)
        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)

        GetSharedFolderPath()
        ' Default saved-return path: the ITR folder under DBPath plus a name built from the
        ' assessee number and the assessment year.
        streReturnFile = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY
        Call AddBusinessCode()
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & TPITRMod1.strAY.Replace("'", "''") & "'"
        dtTaxDetails = Connect.GetTable(strsql)

        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString() & ""
        dtAssesseeInfo = Connect.GetTable(strsql)
        strsql = "Select * from ITOptions"
        dtOption = Connect.GetTable(strsql)
        Dim obj As Object
        ' Turns on auto-scroll and applies the text-box font on every tab page, whichever way the
        ' form is filled later.
        For Each obj In TabControl1.TabPages
            CType(obj, TabPage).AutoScroll = True
            SetTextBoxFont(obj)
        Next

        Dim satSaveToDB As clsSaveXMLtoDB
        If blnSaveinDB Then
            satSaveToDB = New clsSaveXMLtoDB
            satSaveToDB.openDBfiles("ITR516", ".xml")
            If satSaveToDB.isfileAvailable Then
                streReturnFile = satSaveToDB.sFilePath
            End If
        End If

        ' Dir returns an empty string when the file does not exist. In that case the form is
        ' filled from the database, and the text back colours are applied on that path only.
        If Dir(streReturnFile) <> "" Then
            ' The load flag is raised only for the duration of this import.
            blnLoadFormITR = True
            ImportFromXML(streReturnFile)
            blnLoadFormITR = False
            lblFillFrom.Text = ""
            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = ""
            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = Color.Blue
            FillFromDataBase()
            Dim Obj1 As Object
            For Each Obj1 In TabControl1.TabPages
                TextBackColor(Obj1)
            Next
        End If
        frmMain.Text = "TaxPro IT " & strAY & " " & Trim(txtOrgName.Text)

        ' The e-filing password is read from the first AssesseeInfo row only when no password is
        ' held yet.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                Dim dr1 As DataRow = dtAssesseeInfo.Rows(0)
                strefilingPwd = dr1("eFilePwd").ToString()
            End If
        End If

        ' Only the 'Original' return row is read. When there is no such row, strAckNo and
        ' strAckDate keep their earlier values.
        strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & TPITRMod1.strAY.Replace("'", "''") & "'and Type='Original'"

        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0).Item("AckNo").ToString()
            strAckDate = dt1.Rows(0).Item("FilledOn").ToString()
        End If

        If dtTaxDetails.Rows.Count > 0 Then
            If Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString()) = 0 Then
                blnAutoCalculate = True
            End If
        End If

        If dtOption.Rows.Count > 0 Then
            ' The option is honoured only when its KeyValue is exactly the string "True". The
            ' comparison is case-sensitive, so "true" leaves blnNonAck False.
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0)("KeyValue").ToString() = "True" Then
                    'DonotOpenAck
                    blnNonAck = True
                End If
            End If
        End If

L0:     Exit Sub
L1:     Dim strProcName As String = "frmITR516 - Form_Load"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Remaining loss after current-year set-off = loss entered minus set-off in row 11, written to
    ''' row 12 for house property, business and other sources. For example, a house-property loss of
    ''' 50000 with 30000 set off leaves 20000. Blank text counts as 0 through Val.
    ''' </summary>
    Private Sub SchLossRemCYLA()
        sprCurrYearSetoff_Sheet1.Cells(12, 2).Value = Val(txtHPLoss.Text) - Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value)
        sprCurrYearSetoff_Sheet1.Cells(12, 3).Value = Val(txtBPLoss.Text) - Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value)
        sprCurrYearSetoff_Sheet1.Cells(12, 4).Value = Val(txtOSLoss.Text) - Val(sprCurrYearSetoff_Sheet1.Cells(11, 4).Value)
    End Sub
    ''' <summary>
    ''' Each of the three loss boxes recomputes all three remaining amounts on every keystroke.
    ''' </summary>
    Private Sub txtHPLoss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHPLoss.TextChanged
        SchLossRemCYLA()
    End Sub

    Private Sub txtBPLoss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBPLoss.TextChanged
        SchLossRemCYLA()
    End Sub

    Private Sub txtOSLoss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOSLoss.TextChanged
        SchLossRemCYLA()
    End Sub

    ''' <summary>
    ''' Sums column 1 over the source sheet's non-empty rows, so an empty sheet gives 0. The total
    ''' is written into the given cell of sprLTCG_Sheet1, whichever sheet was passed in, as a button
    ''' cell. A zero total shows the caption "Details" with value 0. Otherwise the total becomes
    ''' both the caption and the value: rows of 1000 and 2500 show 3500.
    ''' </summary>
    Private Sub TotalLTCGDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim DetailsCell As New ButtonCellType
        Dim TotalLTCG As Double = 0
        For intR As Integer = 0 To Spread.NonEmptyRowCount - 1
            TotalLTCG = TotalLTCG + Val(Spread.Cells(intR, 1).Value)
        Next
        If TotalLTCG = 0 Then
            DetailsCell.Text = "Details"
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = DetailsCell
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            DetailsCell.Text = CStr(TotalLTCG)
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = DetailsCell
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = TotalLTCG
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as the LTCG version, but the total is written into sprSTCG_Sheet1.
    ''' </summary>
    Public Sub TotalSTCGDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)
        Dim DetailsCell As New ButtonCellType
        Dim TotalSTCG As Double = 0
        For intR As Integer = 0 To Spread.NonEmptyRowCount - 1
            TotalSTCG = TotalSTCG + Val(Spread.Cells(intR, 1).Value)
        Next
        If TotalSTCG = 0 Then
            DetailsCell.Text = "Details"
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = DetailsCell
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            DetailsCell.Text = CStr(TotalSTCG)
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = DetailsCell
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = TotalSTCG
        End If
    End Sub

    ''' <summary>
    ''' Any value Val reads as above 100, such as 100.5, triggers the message and clears the box.
    ''' Blank text reads as 0 and is accepted.
    ''' </summary>
    Private Sub mskShareAOP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mskShareAOP.TextChanged
        If Val(mskShareAOP.Text) > 100 Then
            MessageBox.Show("Percentage should be less than or equal to 100")
            mskShareAOP.Text = ""
        End If
    End Sub

    Private Sub cboMemberChange_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMemberChange.SelectedIndexChanged

    End Sub

End Class
