' Runs the ITR-5 return screen as an MDI child form. On load it sets dropdown cell types on many
' grids, reads the assessee's tax details, assessee info and option rows, and then either imports
' a previously saved return XML or fills the form from computation data. Buttons and function keys
' F2 to F11 route to save, XML generation with cross-schedule checks, validation, acknowledgement,
' import and related handlers. Saving builds a file path from the shared folder, assessee number,
' assessment year and a form-type suffix, then hands it to GenerateXML. The load step fills
' form-level tables and flags that other handlers read later.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports System.Xml
Imports System.Math
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Net.Mail
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Eleven income-category keys kept in a fixed order, so any code that indexes this array
    ''' depends on that order.
    ''' </summary>
    Dim StrDetails() As String = New String() {"HP", "BusProfExclSpecProf", "SpeculationIncome", "SpecifiedBusIncome", "STCG15Per", "STCG30Per", "STCGAppRate", "LTCG10Per", "LTCG20Per", "OthSrcExclRaceHorseLottery", "ProfitFrmRaceHorse"}
    Dim mcbBusinessCode As New FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType

    ''' <summary>
    ''' Also reached through F3 from the form's KeyDown handler.
    ''' </summary>
    Private Sub PicSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSave.Click

        ' Tells the shared XML routine that this is a real save; the generate button sets it False
        ' and passes an empty path instead.
        blnSaveReturn = True

        ' Year labels of the form "YYYY-YY" compare correctly as strings, so "2017-18" passes and
        ' "2018-19" or "2019-20" stops the save.
        If txtAY.Text >= "2018-19" Then

            MsgBox("Return form For A.Y. 2018-19 is not notified." & vbCrLf & "We are providing the ITR Return Form temporarily for A.Y. 2017-18 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ''------- save ---------
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If


        Dim streReturnFile As String

        ' The suffix tells return kinds apart: with DBPath "D:\Share", assessee 12 and AY
        ' "2017-18", a revised return goes to "D:\Share\ITR\ITR-5 12 2017-18R" and an original one
        ' to the same name without a letter.
        If cboFormType.Text = "Revised" Then
            streReturnFile = DBPath & "\ITR\ITR-5" & " " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
            streReturnFile = DBPath & "\ITR\ITR-5" & " " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
            streReturnFile = DBPath & "\ITR\ITR-5" & " " & intAssesseeNo & " " & strAY & "D"
        Else
            streReturnFile = DBPath & "\ITR\ITR-5" & " " & intAssesseeNo & " " & strAY
        End If
        Dim streITR2 As String = DBPath & "\ITR"
        ' The ITR subfolder has to exist before GenerateXML writes into it.
        If FileIO.FileSystem.DirectoryExists(streITR2) = False Then
            FileIO.FileSystem.CreateDirectory(streITR2)
        End If

        ' Deletes any earlier file first, so the new XML fully replaces the old content.
        If FileIO.FileSystem.FileExists(streReturnFile) Then FileIO.FileSystem.DeleteFile(streReturnFile)

        GenerateXML(streReturnFile)

        ' When database storage is on, a copy of the written file is also stored under the key
        ' "ITR517", the same key the load step reads back.
        If blnSaveinDB = True Then
            Dim cls As New clsSaveXMLtoDB
            cls.savefilestoDB("ITR517", streReturnFile)
        End If

        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red


    End Sub

    ''' <summary>
    ''' Any runtime error jumps to L1, where it is logged and reported, and control then resumes at
    ''' L0 to leave the handler.
    ''' </summary>
    Private Sub PicGenerateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click
        On Error GoTo L1

        ' This check reads the global strAY, while the save button checks the text box; both hold
        ' the same value after load.
        If strAY >= "2018-19" Then
            MsgBox("Retun Form in Old Format of AY 2017-18. New ITR form for AY 2018-19 is not yet Notified from DIT. Once it notified, will be updated in s/w. ", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Only license type "P" may generate XML; other types get an information message.
        If LicenseType = "P" Then
            blnSaveReturn = False
            ' An empty path with blnSaveReturn False produces XML without saving a return file;
            ' the check that follows is the same one F4 runs, but with argument 1 instead of 0.
            GenerateXML("")
            Call CheckXMLFileForValidation(1)
            ' Each failed check adds a line starting with "* " here, and all of them are shown
            ' together in one message box at the end.
            Dim strValidationMsg As String = ""

            Dim strBankAC As String
            ' Account numbers of five characters or fewer are skipped. The query finds other
            ' assessees who hold the same account number, with apostrophes doubled so the SQL
            ' literal stays valid. An empty result means no clash.
            If Len(txtBankAcNumber.Text) > 5 Then
                strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Replace(Trim(txtBankAcNumber.Text), "'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
                strBankAC = Getsqlvalue(strsql, Nothing).ToString
                If strBankAC <> "" Then
                    strValidationMsg = "* Bank A/C entered for Refund Details is also assign to Assessee.'" & strBankAC.ToString() & "' please check." & vbCrLf
                End If
            End If

            ' Warns only when all six balance-sheet cells in column 7 are zero, which treats the
            ' balance sheet and P&L as not filled.
            If Val(sprBalanceSheet_Sheet1.Cells(33, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(121, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(124, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(125, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(126, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(127, 7).Value) = 0 Then
                strValidationMsg = strValidationMsg & "* Please ensure that the relevant fields of Profit & Loss and Balance Sheet (if account not maintained) are filled, else Return of Income may be treated as defective u/s 139(9)." & vbCrLf
            End If
            ' Adds Schedule BP rows 5, 6, 7, 8 and 14 of column 5. It warns when that sum is
            ' positive and larger than the P&L receipts at (27,7): receipts of 100000 against a BP
            ' sum of 120000 warns, and a BP sum of 0 never does.
            If Val(sprPLAccount_Sheet1.Cells(27, 7).Value) < Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(8, 5).Value) + Val(sprSchBP_Sheet1.Cells(14, 5).Value) And Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(8, 5).Value) + Val(sprSchBP_Sheet1.Cells(14, 5).Value) > 0 Then
                strValidationMsg = strValidationMsg & "* Income/Receipts credited to P and L A/c have been Rs." & Val(sprPLAccount_Sheet1.Cells(27, 7).Value).ToString & " should be same as Schedule BP Sr.No (3 + 5) Rs." & (Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(8, 5).Value) + Val(sprSchBP_Sheet1.Cells(14, 5).Value)).ToString & vbCrLf
            End If

            ' Rows 5, 7 and 14 of Schedule BP are each checked against the total of the schedule
            ' where that income must be offered: house property, other sources and exempt income.
            If Val(sprSchBP_Sheet1.Cells(5, 5).Value) > Val(txtTotalAnnualLetableValue.Text) Then
                strValidationMsg = strValidationMsg & "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(5, 5).Value).ToString & "  should be fully offered in Schedule HP Rs. " & Val(txtTotalAnnualLetableValue.Text).ToString & vbCrLf
            End If
            If Val(sprSchBP_Sheet1.Cells(7, 5).Value) > Val(txtTotalOtherSourcesIncome.Text) Then
                strValidationMsg = strValidationMsg & "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(7, 5).Value).ToString & "  should be fully offered in Schedule Other Sources Rs. " & Val(txtTotalOtherSourcesIncome.Text).ToString & vbCrLf
            End If
            If Val(sprSchBP_Sheet1.Cells(14, 5).Value) > Val(txtISchEITotal.Text) Then
                strValidationMsg = strValidationMsg & "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(14, 5).Value).ToString & "  should be fully offered in Schedule EI Rs. " & Val(txtISchEITotal.Text).ToString & vbCrLf
            End If

            If strValidationMsg <> "" Then MsgBox(strValidationMsg, MsgBoxStyle.Information)
        Else

            MsgBox("Contact Vendor Softworks Pvt. Ltd. to subscriber e-Return Support.", MsgBoxStyle.Information)
        End If
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmITR517 - PicGenerateXML_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves the form unchanged; otherwise the form is cleared first so no
    ''' earlier values mix with the imported ones.
    ''' </summary>
    Private Sub PicImportXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicImportXML.Click

        Dim opDialogue As New OpenFileDialog

        opDialogue.DefaultExt = ".xml"
        opDialogue.Filter = "XML File (*.xml)|*.xml"


        'If file is successfully chosen then ...
        If opDialogue.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ClearForm()
        ImportFromXML(opDialogue.FileName)

        lblFillFrom.Text = "Form XML File"
        lblFillFrom.ForeColor = Color.Blue

    End Sub

    Private Sub PicValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicValidateData.Click

        Call CheckXMLFileForValidation(0)

    End Sub

    Private Sub PicNonEReturnAckno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.Click
        ' The wait cursor covers the acknowledgement build and is restored when it finishes.
        Me.Cursor = Cursors.WaitCursor
        PopulateWordAcknowledgement16()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub picValidateXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picValidateXML.Click
        ' Runs schema validation for form type "5" with an empty second argument.
        Call TPITRMod1.SchemaValidation("5", "")
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Attaches the form to the main MDI window as soon as it is built; the load handler sets
        ' the same parent again.
        Me.MdiParent = frmMain
    End Sub

    ''' <summary>
    ''' Clears the form and refills it from computation data; errors are logged and reported through
    ''' the L1 handler.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click

        On Error GoTo L1

        Me.Cursor = Cursors.WaitCursor
        ClearForm()
        Call FillFromDataBase()
        Me.Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue

L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmITR4 - PicFillFrmComputation_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Function keys map to the same handlers as the picture buttons. Escape runs End, which closes
    ''' the whole application, not just this form.
    ''' </summary>
    Private Sub frmITR516_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2 : Call PicFillFrmComputation_Click(sender, e)
            Case Keys.F3 : Call PicSave_Click(sender, e)
            Case Keys.F4 : Call PicValidateData_Click(sender, e)
            Case Keys.F5 : Call PicNonEReturnAckno_Click(sender, e)
            Case Keys.F6 : Call PicGenerateXML_Click(sender, e)
            Case Keys.F7 : Call picValidateXML_Click(sender, e)
            Case Keys.F8 : Call PicPreview_Click(sender, e)
            Case Keys.F9 : Call PicPrint_Click(sender, e)
            Case Keys.F10 : Call PicImportXML_Click(sender, e)
            Case Keys.F11 : Call PicUploadReturn_Click(sender, e)
            Case Keys.Escape : End
        End Select
    End Sub
    ''' <summary>
    ''' Assessee row loaded on form load; it supplies the e-filing password when the global one is
    ''' empty.
    ''' </summary>
    Dim dtAssesseeInfo As New DataTable
    ''' <summary>
    ''' Tax details for this assessee and assessment year, used to decide blnAutoCalculate.
    ''' </summary>
    Dim dtTaxDetails As New DataTable
    Dim XmlDoc As New XmlDocument
    ''' <summary>
    ''' Ends with a colon, the usual form of an XML namespace prefix.
    ''' </summary>
    Dim strITRForm As String = "ITRForm:"
    Dim blnBPSetOff As Boolean = False
    ''' <summary>
    ''' Set True on load when the stored business income is zero.
    ''' </summary>
    Dim blnAutoCalculate As Boolean = False
    ''' <summary>
    ''' Set True when the option "DonotOpenAck" holds "True".
    ''' </summary>
    Dim blnNonAck As Boolean = False
    Private Sub frmITR516_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        Me.MdiParent = frmMain
        Me.WindowState = FormWindowState.Maximized

        blnAutoCalculate = False
        txtAY.Text = strAY.Trim
        ' Keeps the first four characters of the year, so "2017-18" gives "2017" for the
        ' balance-sheet caption.
        strAssessmentYear = Mid(txtAY.Text, 1, 4)

        cboReturnType.SelectedIndex = 0  ''Return is belated, revised etc
        cboFormType.SelectedIndex = 0 ''FORM- tYPE IS Return for 
        cboStatus.SelectedIndex = 0
        cboSec44AAYesNo.SelectedIndex = 1
        cboSec44ABabYesNo.SelectedIndex = 1
        cboAccountant.SelectedIndex = 1
        cbo92E.SelectedIndex = 1
        cboMemberChange.SelectedIndex = 1

        ' Months 1 to 7 with a day below 31 choose Original: 15 July gives Original, while 31 July
        ' or 5 August gives Belated.
        If (Date.Now.Month <= 7 And Date.Now.Day < 31) Then
            cboReturnCode.SelectedIndex = 0   'Original Return 
        Else
            cboReturnCode.SelectedIndex = 1   'Belated Return 
        End If

        ' One editable combo cell type is shared by several grid columns, so users can pick a
        ' state or type one in.
        Dim CbostateType As New ComboBoxCellType
        CbostateType.Items = arrStateList
        CbostateType.MaxDrop = 10
        CbostateType.ListOffset = 0
        CbostateType.ListWidth = 0
        CbostateType.Editable = True
        spr80GA_Sheet1.Columns(3).CellType = CbostateType
        spr80GB_Sheet1.Columns(3).CellType = CbostateType
        spr80GC_Sheet1.Columns(3).CellType = CbostateType
        spr80GD_Sheet1.Columns(3).CellType = CbostateType
        sprMemberInfo_Sheet1.Columns(3).CellType = CbostateType

        cboState.Items.AddRange(arrStateList)

        Dim CborcountryCode As New ComboBoxCellType
        CborcountryCode.Items = arrCountryList
        CborcountryCode.MaxDrop = 10
        CborcountryCode.ListOffset = 0
        CborcountryCode.ListWidth = 0
        CborcountryCode.Editable = True
        sprITR2SchdFSI_Sheet1.Columns(0).CellType = CborcountryCode
        sprITR2SchdTR_Sheet1.Columns(0).CellType = CborcountryCode
        sprSchITR2FAA_Sheet1.Columns(0).CellType = CborcountryCode
        sprITR2SchFAB_Sheet1.Columns(0).CellType = CborcountryCode
        sprITR2SchFAC_Sheet1.Columns(0).CellType = CborcountryCode
        sprITR2SchFAD_Sheet1.Columns(0).CellType = CborcountryCode
        sprITR2SchFAE_Sheet1.Columns(10).CellType = CborcountryCode
        sprITR2SchFAF_Sheet1.Columns(0).CellType = CborcountryCode
        sprITR2SchFAG_Sheet1.Columns(0).CellType = CborcountryCode
        sprBankForeign_Sheet1.Columns(2).CellType = CborcountryCode
        sprMemberInfo_Sheet1.Columns(12).CellType = CborcountryCode
        ' Clears only data (dataOnly True) over the filled extent, keeping the country cell type
        ' just set on the column.
        sprITR2SchFAG_Sheet1.ClearRange(0, 0, sprITR2SchFAG_Sheet1.NonEmptyRowCount, sprITR2SchFAG_Sheet1.NonEmptyColumnCount, True)
        sprSTCG4_Sheet1.Columns(0).CellType = CborcountryCode
        sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, True)
        sprDeduct9_Sheet1.Columns(0).CellType = CborcountryCode
        sprOS2_Sheet1.Columns(0).CellType = CborcountryCode

        lblBS.Text = "PartA-BS  BALANCE SHEET AS ON 31st DAY OF MARCH," & strAssessmentYear.ToString & " OF THE PROPRIETORY BUSINESS OR PROFESSION"
        lblpl.Text = "Part A- P && L :  Profit  and Loss Account  for the Financial Year " & strFY.ToString
        Label299.Text = "E.  Particulars of persons who were partners/ members in the firm/AOP/BOI or settlor/trustee/beneficiary in the trust on 31st day of March, " + Strings.Left(strAY, 4)
        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)


        GetSharedFolderPath()
        ' The default path has no form-type suffix, so only a saved original return is found here.
        streReturnFile = DBPath & "\ITR\ITR-5" & " " & intAssesseeNo & " " & strAY
        ''fill businesscode
        AddBusinessCode()

        ' Tax details are read for this assessee and year only; assessee info is read by assessee
        ' number alone.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = GetTable(strsql)
        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        If strsql <> "" Then
            dtAssesseeInfo = GetTable(strsql)
        End If

        '-------------Options---------

        strsql = "Select * from ITOptions"
        dtOption = GetTable(strsql)

        ' Each tab scrolls its own content and gets the shared text box font.
        For Each tb As TabPage In TabControl1.TabPages
            tb.AutoScroll = True
            SetTextBoxFont(CType(tb, TabPage))
        Next

        '''' check return is saved in database
        Dim cls As clsSaveXMLtoDB
        ' When database storage is on and a stored copy exists, its extracted path replaces the
        ' local file path.
        If blnSaveinDB = True Then
            cls = New clsSaveXMLtoDB
            Call cls.openDBfiles("ITR517", ".xml")
            If cls.isfileAvailable = True Then
                streReturnFile = cls.sFilePath
            End If
        End If

        ' Dir returns an empty string when the file is missing. blnLoadFormITR stays True only
        ' while the import runs, so other code can tell a load from a user edit.
        If Dir(streReturnFile) <> "" Then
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

            ' With no saved return, the form is filled from computation and each tab's text boxes
            ' are recoloured.
            FillFromDataBase()
            '''''' to change background color of control 

            Dim txt As Control

            For Each tb As TabPage In TabControl1.TabPages
                txt = CType(tb, Control)
                TextBackColor(txt)
            Next

        End If


        frmMain.Text = "GalreRen IT " + strAY + " " + Trim(txtOrgName.Text)

        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                Dim dr As DataRow = dtAssesseeInfo.Rows(0)
                strefilingPwd = dr.Item("eFilePwd").ToString
            End If
        End If
        ''--------Dont open Ackno -----------------
        strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and Type='Original'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0).Item("AckNo").ToString
            strAckDate = dt1.Rows(0).Item("FilledOn").ToString
        End If
        If dtTaxDetails.Rows.Count > 0 Then
            If Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) = 0 Then
                blnAutoCalculate = True
            End If
        End If

        If dtOption.Rows.Count > 0 Then

            ' Looks up the option row by key name; the value must be exactly the text "True" for
            ' the flag to be set.
            If dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0 Then
                If dtOption.Select("KeyName = 'DonotOpenAck'")(0)("KeyValue").ToString = "True" Then

                    blnNonAck = True
                End If
            End If

        End If
        ' Handlers are attached at the end of load, so the SelectedIndex defaults set earlier do
        ' not fire them.
        AddHandler cboReturnStatus.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
        AddHandler cboFormType.SelectedIndexChanged, AddressOf cboFormType_SelectedIndexChanged


L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmITR516 - Form_Load")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Option rows from ITOptions, read by KeyName and KeyValue.
    ''' </summary>
    Dim dtOption As New DataTable

    ''' <summary>
    ''' Row 12 holds the loss left after current-year set-off for house property, business and other
    ''' sources (columns 2 to 4). A house-property loss of 50000 with 30000 set off in row 11 leaves
    ''' 20000; Val turns non-numeric text into 0.
    ''' </summary>
    Private Sub SchLossRemCYLA()

        sprCurrYearSetoff_Sheet1.Cells(12, 2).Value = Val(txtHPLoss.Text) - Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value)
        sprCurrYearSetoff_Sheet1.Cells(12, 3).Value = Val(txtBPLoss.Text) - Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value)
        sprCurrYearSetoff_Sheet1.Cells(12, 4).Value = Val(txtOSLoss.Text) - Val(sprCurrYearSetoff_Sheet1.Cells(11, 4).Value)

    End Sub

    ''' <summary>
    ''' Each of the three loss boxes recomputes all three remaining-loss cells on every text change.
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

    Dim intM As Integer = 0
    ''' <summary>
    ''' Adds column 1 of the given detail sheet over its non-empty rows and puts the total in a
    ''' button cell on sprLTCG_Sheet1 at the given row and column. Rows of 1000 and 2500 give a
    ''' button captioned "3500" with value 3500, and a total of 0 shows "Details" with value 0.
    ''' </summary>
    Private Sub TotalLTCGDetails(ByVal Spread As FarPoint.Win.Spread.SheetView, ByVal DetailRow As Integer, ByVal DetailCol As Integer)

        ' A new button cell type is made on each call so every target cell keeps its own caption.
        Dim cellbtn As ButtonCellType = New ButtonCellType
        Dim totLTCG As Double = 0.0

        For i As Integer = 0 To Spread.NonEmptyRowCount - 1

            totLTCG = totLTCG + Val(Spread.Cells(i, 1).Value)

        Next i

        If totLTCG = 0 Then
            cellbtn.Text = "Details"
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = cellbtn
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            cellbtn.Text = CStr(totLTCG)
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = cellbtn
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = totLTCG
        End If

    End Sub

End Class
