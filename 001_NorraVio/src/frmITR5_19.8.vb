' Drives the ITR-5 return form's toolbar and shortcut keys. Saving and XML export both pass
' through GenerateXML with a target path; export then runs a validation pass and a set of
' consistency checks between spreadsheet schedules and text boxes. The form can be filled from the
' computation database or from an imported XML file, and ClearForm is called first in both cases
' so old values do not mix with new ones. dtAssesseeInfo must already hold at least one row,
' because export and closing both read its first row.
Imports System
Imports System.Drawing.Bitmap
Imports System.Drawing.Printing
Imports System.Xml
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

#Region "Initialisation"
    ''' <summary>
    ''' Per-form tables and flags; dtAssesseeInfo's first row supplies the assessee name for export
    ''' file names and the File_No used when the form closes.
    ''' </summary>
    Dim dtAssesseeInfo As New DataTable
    Dim dtTaxDetails As New DataTable
    Dim XmlDoc As XmlDocument = New System.Xml.XmlDocument
    Dim strITRForm As String = "ITRForm:"
    Dim blnBPSetOff As Boolean = False
    Dim blnAutoCalculate As Boolean = False
    Dim blnNonAck As Boolean = False
    Dim intM As Integer = 0
    Dim dtLTCG_2dDed As New DataTable
    Dim dtLTCG_9dDed As New DataTable
    Dim dtLTCG_DeemedInc As New DataTable
    Dim dtLTCG_Land As New DataTable
    Dim dtLTCG_LandDed As New DataTable
    Dim dtSTCG_DeemedCG As New DataTable
    Dim dtSTCG_6FDed As New DataTable
    Dim dtSTCG_LandDed As New DataTable
    Dim dtSTCG_Land As New DataTable
    Dim dtPL_TR_OOR As New DataTable
    Dim dtPL_TR_ODE As New DataTable
    Dim dtPL_AOI As New DataTable
    Dim dtPL_OthEx As New DataTable
    Dim dtPL_BadD As New DataTable
    Dim dtPL_OthBadD As New DataTable
    Dim dtPL_44AE As New DataTable
    Dim dtBP_Exempt As New DataTable

#End Region

    ''' <summary>
    ''' Writes the return to a file under the shared DBPath, with no file extension, and can also
    ''' store it in the database.
    ''' </summary>
    Private Sub PicSave_Click(sender As Object, e As EventArgs) Handles PicSave.Click
        ' Marks this run as a save; PicGenerateXML_Click sets the same flag to False before it
        ' writes.
        blnSaveReturn = True
        ' This is a text comparison, so "2019-20" passes while "2020-21" or any later year in the
        ' same format stops the save before any file is written.
        If txtAY.Text >= "2020-21" Then
            MsgBox("Return form For A.Y. 2020-21 is not notified." + vbCrLf + "We are providing the ITR Return Form temporarily for A.Y. 2019-20 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If
        ' The suffix depends on the return type. For example, with DBPath "X", assessee 42, strAY
        ' "2019-20" and type Revised, the path is "X\ITR\ITR-5 42 2019-20R"; Rectification adds
        ' "I", Defective adds "D", and any other type adds nothing.
        Dim strFileName As String
        If cboReturnType.Text = "Revised" Then
            strFileName = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboReturnType.Text = "Rectification" Then
            strFileName = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            strFileName = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "D"
        Else
            strFileName = DBPath & "\ITR\ITR-5 " & intAssesseeNo & " " & strAY
        End If
        Dim strFolder As String = DBPath & "\ITR"
        If FileIO.FileSystem.DirectoryExists(strFolder) = False Then
            FileIO.FileSystem.CreateDirectory(strFolder)
        End If
        ' The old file is deleted first, so each save replaces the earlier file for the same
        ' assessee, year and type.
        If FileIO.FileSystem.FileExists(strFileName) = True Then
            FileIO.FileSystem.DeleteFile(strFileName)
        End If
        GenerateXML(strFileName)
        ' The database copy is made only after GenerateXML has written the file, because
        ' savefilestoDB is given that same path.
        If blnSaveinDB = True Then
            Dim ObjClsSaveXMLtoDB As New clsSaveXMLtoDB
            ObjClsSaveXMLtoDB.savefilestoDB("ITR5", strFileName)
        End If
        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Exports the return XML to a path the user picks, validates it, and then gathers every
    ''' consistency warning into one message.
    ''' </summary>
    Private Sub PicGenerateXML_Click(sender As Object, e As EventArgs) Handles PicGenerateXML.Click
        blnSaveReturn = False
        Dim SaveFileDialog5 As New SaveFileDialog()

        ' The XMLFolder option is used as the starting folder only when the folder exists;
        ' otherwise the dialog opens in its default location.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'XMLFolder'").Length > 0 Then
                If IO.Directory.Exists(dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString) = True Then
                    SaveFileDialog5.InitialDirectory = dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString
                End If
            End If
        End If


        SaveFileDialog5.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        SaveFileDialog5.FilterIndex = 0

        ' Index 1 gives PAN & "5R" & the first four characters of the year with no name prefix.
        ' The other indexes give Name_PAN followed by "5T", "5D" or "5", so index 0 with year
        ' "2019-20" ends in "52019".
        If cboReturnType.SelectedIndex = 1 Then
            SaveFileDialog5.FileName = txtPAN.Text & "5R" & Strings.Left(txtAY.Text, 4)
        ElseIf cboReturnType.SelectedIndex = 2 Then
            SaveFileDialog5.FileName = Trim(dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString) & "_" & txtPAN.Text & "5T" & Strings.Left(txtAY.Text, 4)
        ElseIf cboReturnType.SelectedIndex = 3 Then
            SaveFileDialog5.FileName = Trim(dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString) & "_" & txtPAN.Text & "5D" & Strings.Left(txtAY.Text, 4)
        Else
            SaveFileDialog5.FileName = Trim(dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString) & "_" & txtPAN.Text & "5" & Strings.Left(txtAY.Text, 4)
        End If
        If SaveFileDialog5.ShowDialog = DialogResult.Cancel Then Exit Sub
        ' strITRFile keeps the chosen path for use after this handler, and the XML is written
        ' before any check below runs.
        strITRFile = SaveFileDialog5.FileName
        GenerateXML(SaveFileDialog5.FileName)

        ' Passes 1 here, where the Validate button passes 0.
        CheckXMLFileForValidation(1)

        Dim msgBoxstr As String = ""
        Dim strAccount As String
        ' Each refund row marked "Yes" has its account number looked up among other assessees'
        ' bank records. Apostrophes are doubled so the quoted SQL literal stays intact.
        For i As Int16 = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            If sprSchBA_Sheet1.Cells(i, 3).Text = "Yes" Then
                strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Replace(Trim(sprSchBA_Sheet1.Cells(i, 2).Text), "'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
                strAccount = Getsqlvalue(strsql, Nothing).ToString
                If strAccount.ToString <> "" Then
                    msgBoxstr = msgBoxstr & "*. Bank A/C entered for Refund Details is also assign to Assessee.'" & strAccount.ToString & "' please check."
                End If

            End If

        Next


        'check P and L and BS fileds are filled
        Dim dTotalPLAmount As Double = 0
        ' The warning appears only when all six balance sheet cells are zero.
        If Val(sprBalanceSheet_Sheet1.Cells(33, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(121, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(124, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(125, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(126, 7).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(127, 7).Value) = 0 Then
            msgBoxstr = msgBoxstr & "* Please ensure that the relevant fields of Profit & Loss and Balance Sheet (if account not maintained) are filled, else Return of Income may be treated as defective u/s 139(9)." & vbCrLf
        End If

        ' Only positive amounts in rows 2 to 12 are added, so credits entered as negative numbers
        ' do not lower the P&L total.
        For i As Int16 = 2 To 12
            If Val(sprPLAccount_Sheet1.Cells(i, 6).Value) > 0 Then
                dTotalPLAmount = dTotalPLAmount + Val(sprPLAccount_Sheet1.Cells(i, 6).Value)
            End If
        Next
        ' BP rows 4 to 8 and row 32 are summed. The warning needs that sum to be positive and
        ' above the P&L total: a P&L total of 50,000 against a BP sum of 80,000 warns, while a BP
        ' sum of 0 never warns.
        If dTotalPLAmount < (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(8, 5).Value) + Val(sprSchBP_Sheet1.Cells(32, 5).Value)) And (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(8, 5).Value) + Val(sprSchBP_Sheet1.Cells(32, 5).Value)) > 0 Then
            msgBoxstr = msgBoxstr & "* Income/Receipts credited to P and L A/c have been Rs." & Val(sprPLAccount_Sheet1.Cells(13, 6).Value).ToString & " should be same as Schedule BP Sr.No (3 + 5) Rs." & (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(8, 5).Value) + Val(sprSchBP_Sheet1.Cells(32, 5).Value)).ToString & vbCrLf
        End If
        'check HP details with P and L Account
        If Val(sprSchBP_Sheet1.Cells(4, 5).Value) > Val(txtTotalAnnualLetableValue.Text) Then
            msgBoxstr = msgBoxstr & "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(4, 5).Value).ToString & "  should be fully offered in Schedule HP Rs. " & Val(txtTotalAnnualLetableValue.Text).ToString & vbCrLf
        End If

        'CapitalGain and deduction vis-à-vis the Profit and Loss A/c
        Dim dTotalCGDeeduction As Double = 0

        ' Adds row 4 from column 4 up to the last non-empty column of each land sheet, then fixed
        ' cells from the CG, DPM and DOA sheets, to build the total that BP row 5 is compared
        ' against.
        For i = 4 To sprSTCGLand_Sheet1.NonEmptyColumnCount - 1
            dTotalCGDeeduction = dTotalCGDeeduction + Val(sprSTCGLand_Sheet1.Cells(4, i).Value)
        Next
        For i = 4 To sprLTCGLand_Sheet1.NonEmptyColumnCount - 1
            dTotalCGDeeduction = dTotalCGDeeduction + Val(sprLTCGLand_Sheet1.Cells(4, i).Value)
        Next
        dTotalCGDeeduction = dTotalCGDeeduction + Val(sprSTCG_Sheet1.Cells(1, 4).Value) + Val(sprSTCG_Sheet1.Cells(5, 4).Value) + Val(sprSTCG_Sheet1.Cells(15, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(23, 4).Value) + Val(sprSTCG_Sheet1.Cells(38, 4).Value)
        dTotalCGDeeduction = dTotalCGDeeduction + Val(sprLTCG_Sheet1.Cells(1, 4).Value) + Val(sprLTCG_Sheet1.Cells(7, 4).Value) + Val(sprLTCG_Sheet1.Cells(17, 4).Value) + Val(sprLTCG_Sheet1.Cells(27, 4).Value) + Val(sprLTCG_Sheet1.Cells(42, 4).Value) + Val(sprLTCG_Sheet1.Cells(61, 4).Value) + Val(sprLTCG_Sheet1.Cells(76, 4).Value) + Val(sprLTCG_Sheet1.Cells(88, 4).Value)
        dTotalCGDeeduction = dTotalCGDeeduction + Val(sprDPM_Sheet1.Cells(3, 1).Value) + Val(sprDPM_Sheet1.Cells(3, 2).Value) + Val(sprDPM_Sheet1.Cells(3, 3).Value)
        dTotalCGDeeduction = dTotalCGDeeduction + Val(sprDPM_Sheet1.Cells(6, 1).Value) + Val(sprDPM_Sheet1.Cells(6, 2).Value) + Val(sprDPM_Sheet1.Cells(6, 3).Value)
        dTotalCGDeeduction = dTotalCGDeeduction + Val(sprDOA_Sheet1.Cells(2, 2).Value) + Val(sprDOA_Sheet1.Cells(2, 3).Value) + Val(sprDOA_Sheet1.Cells(2, 4).Value) + Val(sprDOA_Sheet1.Cells(2, 5).Value) + Val(sprDOA_Sheet1.Cells(2, 6).Value) + Val(sprDOA_Sheet1.Cells(2, 7).Value)
        dTotalCGDeeduction = dTotalCGDeeduction + Val(sprDOA_Sheet1.Cells(5, 2).Value) + Val(sprDOA_Sheet1.Cells(5, 3).Value) + Val(sprDOA_Sheet1.Cells(5, 4).Value) + Val(sprDOA_Sheet1.Cells(5, 5).Value) + Val(sprDOA_Sheet1.Cells(5, 6).Value) + Val(sprDOA_Sheet1.Cells(5, 7).Value)
        If Val(sprSchBP_Sheet1.Cells(5, 5).Value) > dTotalCGDeeduction Then
            msgBoxstr = msgBoxstr & "* Income/Receipts, that have been reduced at Sr.No.3 Capital Gains of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(5, 5).Value).ToString & "  should be fully offered in Schedule CG, Schedule DPM and DOA  Rs. " & dTotalCGDeeduction.ToString & vbCrLf
        End If
        'Other Sources
        If Val(sprSchBP_Sheet1.Cells(6, 5).Value) > Val(txtOtherGrossIncome.Text) + Val(txtOSTotSI.Text) Then
            msgBoxstr = msgBoxstr & "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(6, 5).Value).ToString & "  should be fully offered in Schedule Other Sources Rs. " & Val(txtOtherGrossIncome.Text).ToString & vbCrLf
        End If
        ' BP row 32 is compared with the EI total after net agricultural income is replaced by
        ' gross agricultural income.
        If Val(sprSchBP_Sheet1.Cells(32, 5).Value) > Val(txtISchEITotal.Text) - Val(txtNetAgriIncome.Text) + Val(txtGrossAgri.Text) Then
            msgBoxstr = msgBoxstr & "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(32, 5).Value).ToString & "  should be fully offered in Schedule EI Rs. " & Val(txtISchEITotal.Text).ToString & vbCrLf
        End If

        'If Return is Original and ITNO has 234F and is not deposited at the time of filing the return
        If cboReturnType.Text = "Original" And cboReturnCode.Text.StartsWith("12-") And Val(txtInt234F.Text) = 0 Then
            msgBoxstr = msgBoxstr & " * Return Filed after due date and Fee u/s 234F is not paid." + vbCrLf
        End If


        Dim dTotalShare As Double = 0.0
        ' If the member sheet is empty, the share total stays 0, so both this check and the one
        ' below add the same text.
        If cboStatus.Text = "AOP/BOI" And cboSubStatus.Text = "Any Other AOP/BOI" Then
            If sprMemberInfo_Sheet1.NonEmptyRowCount = 0 Then
                msgBoxstr = msgBoxstr & "Members of the AOP/BOI are required to be furnished alongwith their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%),the tax is being charged at maximum marginal rate."
            End If
            For i = 0 To sprMemberInfo_Sheet1.NonEmptyRowCount - 1
                dTotalShare = dTotalShare + Val(sprMemberInfo_Sheet1.Cells(i, 5).Value)
            Next
            ' Shares must add up to exactly 100.
            If dTotalShare <> 100 Then
                msgBoxstr = msgBoxstr & "Members of the AOP/BOI are required to be furnished alongwith their respective shares. In case these particulars are not provided, or incorrectly provided (e.g. total of shares of the members does not add up to 100%),the tax is being charged at maximum marginal rate."
            End If
        End If


        ' Warnings are shown only after the XML has already been written, so they never stop the
        ' file from being produced.
        If msgBoxstr <> "" Then
            MsgBox(msgBoxstr, MsgBoxStyle.Critical)
        End If
    End Sub


    ''' <summary>
    ''' Clears the form and reloads it from a chosen XML file. It then shows btnSaveToComputation,
    ''' which is the only place in this file where that button is made visible.
    ''' </summary>
    Private Sub PicImportXML_Click(sender As Object, e As EventArgs) Handles PicImportXML.Click
        Dim OpenFileDialog5 As New OpenFileDialog

        OpenFileDialog5.DefaultExt = ".xml"
        OpenFileDialog5.Filter = "XML File (*.xml)|*.xml"
        If OpenFileDialog5.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ClearForm()
        ImportFromXML(OpenFileDialog5.FileName)
        lblFillFrom.Text = "Form XML File"
        lblFillFrom.ForeColor = Color.Blue
        btnSaveToComputation.Visible = True

    End Sub
    ''' <summary>
    ''' Runs the validation pass with mode 0, unlike the export path, which uses mode 1.
    ''' </summary>
    Private Sub PicValidateData_Click(sender As Object, e As EventArgs) Handles PicValidateData.Click
        CheckXMLFileForValidation(0)
    End Sub
    ''' <summary>
    ''' Shows the wait cursor while the acknowledgement document is built.
    ''' </summary>
    Private Sub PicNonEReturnAckno_Click(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.Click
        Me.Cursor = Cursors.WaitCursor
        PopulateWordAcknowledgement16()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens the general XML validator for ITR type "5".
    ''' </summary>
    Private Sub picValidateXML_Click(sender As Object, e As EventArgs) Handles picValidateXML.Click
        Dim ObjXMLvalidation As New XMLValidation
        ObjXMLvalidation.ITRSelection("5", "")
    End Sub

    ''' <summary>
    ''' Makes the form a child of frmMain as soon as it is created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.MdiParent = frmMain
    End Sub
    ''' <summary>
    ''' Clears the form, then refills it from the computation data and labels where the values came
    ''' from.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(sender As Object, e As EventArgs) Handles PicFillFrmComputation.Click
        Me.Cursor = Cursors.WaitCursor

        ClearForm()

        FillFromDataBase()
        Me.Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
    End Sub
    ''' <summary>
    ''' When the form closes, the File_No from the first assessee row is handed to
    ''' clsReturnFile.ReadFile; an empty dtAssesseeInfo would fail here.
    ''' </summary>
    Private Sub frmITR5_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim clsReturnFile As New clsReturnFile
        clsReturnFile.ReadFile(dtAssesseeInfo.Rows(0).Item("File_No").ToString)
    End Sub

    ''' <summary>
    ''' Maps F2 to F11 to the toolbar handlers by calling them directly, so each shortcut behaves
    ''' exactly like its button. Escape runs End, which ends the whole application at once rather
    ''' than closing just this form.
    ''' </summary>
    Private Sub frmITR516_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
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
        ElseIf e.KeyCode = Keys.Escape Then
            End
        End If
    End Sub
End Class
