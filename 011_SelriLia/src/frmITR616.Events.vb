Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

' Handlers of frmITR616's events that its code never joined (EVENTS.md), taken from the sibling ITR forms that hold them.
Partial Class frmITR616

    ' From frmITR6 (frmITR6.77.vb).
    Private Sub Label363_Click(sender As Object, e As EventArgs) Handles Label363.Click

        System.Diagnostics.Process.Start("https://incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-6/ITR6_Rules_AY_2015-16_V1.2.pdf")

    End Sub

    ' From frmITR6 (frmITR6.vb).
    Private Sub frmITR616_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' F2 to F11 call the toolbar click handlers directly and pass the KeyEventArgs on as their
        ' event argument.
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

    ' From frmITR6 (frmITR6.vb).
    Private Sub frmITR616_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error reports, logs, and then abandons the rest of the load, so later settings such
        ' as the password and acknowledgement are not read.
        On Error GoTo ErrHand


        MdiParent = frmMain
        WindowState = System.Windows.Forms.FormWindowState.Maximized
        blnAutoCalculate = False
        txtAY.Text = strAY.Trim
        ' This keeps the first four characters only. If strAY were "2023-24", strAssessmentYear
        ' would be "2023".
        strAssessmentYear = Mid(txtAY.Text, 1, 4)
        cboFormType.SelectedIndex = 0
        cboState.Items.AddRange(arrStateList)
        ' One cell type instance is shared by every state column below, so changing its items or
        ' settings affects all of them. Editable allows text outside the list.
        Dim cellTypeSharesComboBox As New ComboBoxCellType
        cellTypeSharesComboBox.Items = arrStateList
        cellTypeSharesComboBox.MaxDrop = 10
        cellTypeSharesComboBox.ListOffset = 0
        cellTypeSharesComboBox.ListWidth = 0
        cellTypeSharesComboBox.Editable = True
        spr80GA_Sheet1.Columns(3).CellType = cellTypeSharesComboBox
        spr80GB_Sheet1.Columns(3).CellType = cellTypeSharesComboBox
        spr80GC_Sheet1.Columns(3).CellType = cellTypeSharesComboBox
        spr80GD_Sheet1.Columns(3).CellType = cellTypeSharesComboBox
        sprHoldingStatus_Sheet1.Columns(5).CellType = cellTypeSharesComboBox
        sprBusiness_Sheet1.Columns(5).CellType = cellTypeSharesComboBox
        sprKeyPersons_Sheet1.Columns(5).CellType = cellTypeSharesComboBox
        sprShareHolder_Sheet1.Columns(4).CellType = cellTypeSharesComboBox
        ' This is likewise shared by every country column below.
        Dim cellTypeSharesComboBoxCountry As New ComboBoxCellType
        cellTypeSharesComboBoxCountry.Items = arrCountryList
        cellTypeSharesComboBoxCountry.MaxDrop = 10
        cellTypeSharesComboBoxCountry.ListOffset = 0
        cellTypeSharesComboBoxCountry.ListWidth = 0
        cellTypeSharesComboBoxCountry.Editable = True
        sprITR2SchdFSI_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprITR2SchdTR_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprSchITR2FAA_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprITR2SchFAB_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprITR2SchFAC_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprITR2SchFAD_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprITR2SchFAF_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprITR2SchFAG_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprSTCG4_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprDeduct8_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry
        sprOS2_Sheet1.Columns(0).CellType = cellTypeSharesComboBoxCountry

        GetSharedFolderPath()
        ' This is the default path and has no extension. For assessee 25, the path is
        ' DBPath\ITR\ITR-6 25 followed by the assessment year text.
        streReturnFile = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY
        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)

        TextBackColor(Panel1)
        PopulateAYInBFLosses(sprBfCfLosses_Sheet1)
        AddBusinessCode()
        Dim tpage

        For Each tpage In TabControl1.TabPages
            CType(tpage, TabPage).AutoScroll = True
            SetTextBoxFont(tpage)
        Next


        ' TaxDetails is keyed by assessee and assessment year, while AssesseeInfo below is keyed
        ' by assessee alone.
        strsql = "select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = GetTable(strsql)

        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtAssesseeInfo = GetTable(strsql)
        Dim objSaveXml As clsSaveXMLtoDB

        ' The database copy replaces the default file path only when openDBfiles reports the file
        ' as available.
        If blnSaveinDB = True Then
            objSaveXml = New clsSaveXMLtoDB
            objSaveXml.openDBfiles("ITR6", ".xml")
            If objSaveXml.isfileAvailable = True Then
                streReturnFile = objSaveXml.sFilePath

            End If

        End If

        ' A saved return file takes precedence over the database. When it exists, the form is
        ' filled only from that file and FillFromDataBase never runs, so later changes to client
        ' details do not appear until the file is removed.
        If Dir(streReturnFile) <> "" Then

            ' The flag is True only while the saved file is being imported.
            blnLoadFormITR = True
            ImportFromXML(streReturnFile)
            blnLoadFormITR = False
            lblFillFrom.Text = "Filled from Saved Data"
            lblFillFrom.ForeColor = Color.Red
        Else
            lblFillFrom.Text = "Filled from Computation"
            lblFillFrom.ForeColor = Color.Blue
            FillFromDataBase()
            ' Background colouring of every tab happens only on the computation path, while Panel1
            ' is coloured on both paths.
            For Each tpage In TabControl1.TabPages
                TextBackColor(tpage)
            Next
        End If

        frmMain.Text = "GalreRen IT " & strAY & " " & Trim(txtAssesseeName.Text)
        Dim dr As DataRow
        ' A password already held in memory is kept. The stored one is used only when none is set.
        If strefilingPwd = "" Then
            If dtAssesseeInfo.Rows.Count > 0 Then
                dr = dtAssesseeInfo.Rows(0)
                strefilingPwd = dr("eFilePwd").ToString
            End If
        End If
        ' Only the Original return is looked up. When no row exists, strAckNo and strAckDate keep
        ' their earlier values.
        strsql = " select AckNo,FilledOn from ReturnInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and Type='Original'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            strAckNo = dt1.Rows(0).Item("AckNo").ToString
            strAckDate = dt1.Rows(0).Item("FilledOn").ToString
        End If

        If dtTaxDetails.Rows.Count > 0 Then
            ' Val turns a blank value into 0, so a missing BussIncome also switches
            ' auto-calculation on. This runs only after the form is filled, and the flag stays
            ' False when there is no TaxDetails row.
            If Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) = 0.0 Then blnAutoCalculate = True

        End If
ExitHandler:
        Exit Sub
ErrHand:
        ReportErrors()
        LogError("ITeR - FormLoad")
        Resume ExitHandler
    End Sub

    ' From frmITR6 (frmITR6.77.vb).
    Private Sub PicDSC_Click(sender As Object, e As EventArgs) Handles PicDSC.Click

        ' Nothing happens if the jar is not in the program folder. When it is there, Process.Start
        ' opens it through the file association for .jar.
        If System.IO.File.Exists(Application.StartupPath & "\DSC_MGMT_UTILITY.jar") = True Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\DSC_MGMT_UTILITY.jar")
        End If

    End Sub

    ' From frmITR6 (frmITR6.77.vb).
    Private Sub lblChrome_Click(sender As Object, e As EventArgs) Handles lblChrome.Click
        Dim obj As DriverforAutomation = New DriverforAutomation()
        ' The form code "ITR-6" is passed together with the PAN, the password and the date of
        ' birth as they stand, without any checks.
        obj.LoginByChrome(txtPAN.Text, strefilingPwd, mskDOB.Text, "ITR-6")
    End Sub

    ' From frmITR6 (frmITR6.77.vb).
    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs) Handles lblDITLogin.Click

        frmWebBrowser.lblDOB.Text = mskDOB.Text
        ' The integer 1 is converted to the text "1".
        frmWebBrowser.lblITR.Text = 1
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        frmWebBrowser.lblName.Text = txtAssesseeName.Text
        ' lblAudited is only set here when the answer is "Yes". This code never clears it.
        If cboSec44ABabYesNo.Text = "Yes" Then
            frmWebBrowser.lblAudited.Text = 1
        End If

        ' This shows the default instance of frmWebBrowser, so the labels set above are on the
        ' same form that gets shown.
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
    End Sub

    ' From frmITR6 (frmITR6.77.vb).
    Private Sub lblDSCUseManual_Click(sender As Object, e As EventArgs) Handles lblDSCUseManual.Click

        System.Diagnostics.Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")

    End Sub

    ' From frmITR6 (frmITR6.36.vb).
    Private Sub sprBP1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBP1.Advance
        If e.AdvanceNext = True Then
            ' When the user moves forward past the last cell, one row is appended so entry can
            ' continue.
            sprBP1_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR6 (frmITR6.36.vb).
    Private Sub sprOSOther_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        ' When the user moves forward past the last cell, one row is appended so more other-income
        ' rows can be typed.
        If e.AdvanceNext = True Then
            sprOSOther_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR517 (frmITR517.60.vb).
    Private Sub sprPTI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPTI.Advance
        If e.AdvanceNext = True Then
            'add row to the end of the spread
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ' From frmITR517 (frmITR517.60.vb).
    Private Sub sprPTI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPTI.MouseDown
        activeSpread = sprPTI
    End Sub

    ' From frmITR517 (frmITR517.60.vb).
    Private Sub sprSchICDS_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchICDS.Advance
        If e.AdvanceNext = True Then
            'add row to the end of the spread
            sprSchICDS_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR517 (frmITR517.60.vb).
    Private Sub sprSchICDS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchICDS.MouseDown
        activeSpread = sprSchICDS
    End Sub

    ' From frmITR6 (frmITR6.36.vb).
    Private Sub txtAdvTaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtAdvTaxPaid.TextChanged
        ' The same four-part sum is repeated in the advance tax, TDS, TCS and self-assessment
        ' handlers. Keep them identical.
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    ' From frmITR6 (frmITR6.36.vb).
    ''' <summary>
    ''' A cess typed directly still updates gross tax liability.
    ''' </summary>
    Private Sub txtEduCess_TextChanged(sender As Object, e As EventArgs) Handles txtEduCess.TextChanged
        txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    ' From frmITR6 (frmITR6.36.vb).
    Private Sub txtInt234C_TextChanged(sender As Object, e As EventArgs) Handles txtInt234C.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text)
    End Sub

    ' From frmITR6 (frmITR6.36.vb).
    Private Sub txtNetTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtNetTaxLiability.TextChanged
        ' Writing txtNetTaxLiability fires this handler, so aggregate liability follows both net
        ' liability and total interest. Changing either one updates it.
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    ' From frmITR6 (frmITR6.36.vb).
    Private Sub txtSATaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtSATaxPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    ' From frmITR517 (frmITR517.60.vb).
    ''' <summary>
    ''' One handler serves both boxes, so a change to either refreshes txtTotSurcharge.
    ''' </summary>
    Private Sub txtSurcharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged, txtSur25.TextChanged
        txtTotSurcharge.Text = Val(txtSurcharge.Text) + Val(txtSur25.Text)
    End Sub

    ' From frmITR6 (frmITR6.36.vb).
    Private Sub txtTCSPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTCSPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    ' From frmITR6 (frmITR6.36.vb).
    Private Sub txtTDSPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTDSPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    ' From frmITR6 (frmITR6.36.vb).
    Private Sub txtTaxPayable115JD_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable115JD.TextChanged

        If (Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text)) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text)
        End If

    End Sub

    ' From frmITR6 (frmITR6.36.vb).
    Private Sub txtTotalInterest_TextChanged(sender As Object, e As EventArgs) Handles txtTotalInterest.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    ' From frmITR6 (frmITR6.36.vb).
    Private Sub txtTotalTCS_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTCS.TextChanged
        ' Assigning txtTCSPaid fires its TextChanged handler, which refreshes total taxes paid.
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    ' Written for the events no sibling joins: the grids grow while they have the focus (as the other ITR
    ' forms' grids do), a new row is added when the cursor moves past the last one, and the three Schedule OL
    ' buttons show or hide their detail panels.
    Private Sub sprGrid_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprAdvanceTax.Enter, sprKeyPersons.Enter, sprTDS16A.Enter
        Call MaximiseSpread(sender)
    End Sub

    Private Sub sprGrid_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprAdvanceTax.Leave, sprKeyPersons.Leave, sprTDS16A.Leave
        Call MinimisedSprad(sender)
    End Sub

    Private Sub sprGrid_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditReport.Advance, sprOLPayment.Advance, sprOLRecOth.Advance, sprOlSale.Advance
        If e.AdvanceNext = True Then
            CType(sender, FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount += 1
        End If
    End Sub

    Private Sub btnOLSal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOLSal.Click
        pnlOlSale.Visible = Not pnlOlSale.Visible
        If pnlOlSale.Visible Then pnlOlSale.BringToFront()
    End Sub

    Private Sub btnOLPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOLPayment.Click
        pnlOLPayment.Visible = Not pnlOLPayment.Visible
        If pnlOLPayment.Visible Then pnlOLPayment.BringToFront()
    End Sub

    Private Sub btnOLRecOth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOLRecOth.Click
        pnlOLRecOth.Visible = Not pnlOLRecOth.Visible
        If pnlOLRecOth.Visible Then pnlOLRecOth.BringToFront()
    End Sub

    ' From frmITR6 (001, frmITR6.70.vb).
    Private Sub sprOL_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOL.ButtonClicked
        ' Only rows 7, 9 and 17 open a detail panel. Those rows hold totals that the sale,
        ' other-receipt and payment grids write back.
        Select Case e.Row
            Case 7
                pnlOlSale.Visible = True
                ' Each panel is placed at a fixed offset below the top of sprOL (0, 80 or 120
                ' pixels). It stays visible until its own close button is clicked.
                pnlOlSale.Top = sprOL.Top
            Case 9
                pnlOLRecOth.Visible = True
                pnlOLRecOth.Top = sprOL.Top + 80
            Case 17
                pnlOLPayment.Visible = True
                pnlOLPayment.Top = sprOL.Top + 120
        End Select
    End Sub

    ' From frmITR6 (001, frmITR6.70.vb).
    Private Sub sprOL_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOL.Change
        ' Each edit re-derives all subtotals in column 2 from scratch. Row 3 = rows 1+2, row 10 =
        ' rows 5 to 9, row 11 = rows 3+10, row 18 = rows 13 to 17, row 22 = rows 20+21, and row 23
        ' = rows 18+22. For example, rows 1 = 100 and 2 = 50 give row 3 = 150.
        sprOL_Sheet1.Cells(3, 2).Value = Val(sprOL_Sheet1.Cells(1, 2).Value) + Val(sprOL_Sheet1.Cells(2, 2).Value)
        sprOL_Sheet1.Cells(10, 2).Value = Val(sprOL_Sheet1.Cells(5, 2).Value) + Val(sprOL_Sheet1.Cells(6, 2).Value) + Val(sprOL_Sheet1.Cells(7, 2).Value) + Val(sprOL_Sheet1.Cells(8, 2).Value) + Val(sprOL_Sheet1.Cells(9, 2).Value)
        ' Must follow the lines for rows 3 and 10, because it reads the values just written there.
        ' Row 23 likewise needs rows 18 and 22 set first.
        sprOL_Sheet1.Cells(11, 2).Value = Val(sprOL_Sheet1.Cells(3, 2).Value) + Val(sprOL_Sheet1.Cells(10, 2).Value)
        sprOL_Sheet1.Cells(18, 2).Value = Val(sprOL_Sheet1.Cells(13, 2).Value) + Val(sprOL_Sheet1.Cells(14, 2).Value) + Val(sprOL_Sheet1.Cells(15, 2).Value) + Val(sprOL_Sheet1.Cells(16, 2).Value) + Val(sprOL_Sheet1.Cells(17, 2).Value)
        sprOL_Sheet1.Cells(22, 2).Value = Val(sprOL_Sheet1.Cells(20, 2).Value) + Val(sprOL_Sheet1.Cells(21, 2).Value)
        sprOL_Sheet1.Cells(23, 2).Value = Val(sprOL_Sheet1.Cells(18, 2).Value) + Val(sprOL_Sheet1.Cells(22, 2).Value)
    End Sub

    ' From frmITR6 (001, frmITR6.70.vb).
    Private Sub sprOLPayment_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOLPayment.Change
        Dim intCnt As Short
        ' Reset to 0 so the sum is rebuilt on every change instead of adding onto the previous
        ' total. Val treats text without a leading number as 0.
        sprOL_Sheet1.Cells(17, 2).Value = 0
        ' The counter is Short, so a grid with more than 32767 rows would overflow it.
        For intCnt = 0 To sprOLPayment_Sheet1.NonEmptyRowCount - 1
            sprOL_Sheet1.Cells(17, 2).Value = Val(sprOL_Sheet1.Cells(17, 2).Value) + Val(sprOLPayment_Sheet1.Cells(intCnt, 1).Value)
        Next
    End Sub

    ' From frmITR6 (001, frmITR6.70.vb).
    Private Sub sprOLRecOth_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOLRecOth.Change
        Dim intCnt As Short
        sprOL_Sheet1.Cells(9, 2).Value = 0
        For intCnt = 0 To sprOLRecOth_Sheet1.NonEmptyRowCount - 1
            sprOL_Sheet1.Cells(9, 2).Value = Val(sprOL_Sheet1.Cells(9, 2).Value) + Val(sprOLRecOth_Sheet1.Cells(intCnt, 1).Value)
        Next
    End Sub

    ' From frmITR6 (001, frmITR6.70.vb).
    Private Sub sprOlSale_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOlSale.Change
        Dim intCnt As Short
        sprOL_Sheet1.Cells(7, 2).Value = 0
        For intCnt = 0 To sprOlSale_Sheet1.NonEmptyRowCount - 1
            sprOL_Sheet1.Cells(7, 2).Value = Val(sprOL_Sheet1.Cells(7, 2).Value) + Val(sprOlSale_Sheet1.Cells(intCnt, 1).Value)
        Next
    End Sub

    ' From frmITR6 (001, frmITR6.70.vb).
    Private Sub sprKeyPersons_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprKeyPersons.ComboCloseUp
        Dim str As String
        With sprKeyPersons_Sheet1
            ' Combo entries of the form "A - B" are split on hyphens. The trimmed part before the
            ' first hyphen stays in column 8, and the part after it goes to column 9. Any further
            ' hyphen pieces are dropped. Text without a hyphen is left unchanged.
            If .Cells(e.Row, 8).Text.Contains("-") Then
                str = .Cells(e.Row, 8).Text
                .Cells(e.Row, 8).Text = Trim(Split(str, "-")(0))
                .Cells(e.Row, 9).Text = Trim(Split(str, "-")(1))
            End If
        End With
    End Sub

    ' From frmITR6 (001, frmITR6.70.vb).
    Private Sub sprShareHolder_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprShareHolder.ComboCloseUp
        Dim str As String
        With sprShareHolder_Sheet1
            ' Same split as in the key persons grid, on columns 7 and 8.
            If .Cells(e.Row, 7).Text.Contains("-") Then
                str = .Cells(e.Row, 7).Text
                .Cells(e.Row, 7).Text = Trim(Split(str, "-")(0))
                .Cells(e.Row, 8).Text = Trim(Split(str, "-")(1))
            End If
        End With
    End Sub

End Class
