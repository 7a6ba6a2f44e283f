' Part of the Windows Forms partial class for the updated income-tax return (ITR-1U) screen.
' FillITRU reloads a previously saved ITRU record and its child tables into the text boxes, combo
' boxes and spreadsheet grids, keyed on the shared intAssesseeNo and strAY values. The toolbar
' click handlers clear and refill the form, either from computation or from an imported XML file,
' and write XML either to a fixed path under DBPath or to a file the user picks, then run
' validation. blnSaveReturn is set to True around the DBPath save and to False before a
' user-chosen export. The mouse-enter handlers only set tooltips that name each function key.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports ElvaTec
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the ITRU row for the current assessee and assessment year and uses only its first row.
    ''' If no row exists, nothing on the form is changed, including the grids filled further down.
    ''' </summary>
    Private Sub FillITRU()
        strsql = "Select * from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dt As DataTable = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            lblFillFrom.Text = "Open Saved Data"
            cboITRUITRType.Text = dt.Rows(0)("Revretu").ToString
            mskITRUPAN.Text = dt.Rows(0)("Pan").ToString
            txtITRUAssesseeName.Text = dt.Rows(0)("AssName").ToString
            txtITRUAdhaarNo.Text = dt.Rows(0)("AdhaarNo").ToString
            txtITRUAdhaarId.Text = dt.Rows(0)("AadharId").ToString
            cboITRUField139.Text = dt.Rows(0)("Wfield").ToString
            cboITRUAssyr.Text = dt.Rows(0)("PreFiledRet").ToString
            txtITRUAck.Text = dt.Rows(0)("Ackno").ToString
            mskITRUDate.Text = dt.Rows(0)("OriginalDate").ToString
            cboITRUfill139.Text = dt.Rows(0)("secthprov").ToString
            cboITRUpdatingInc.Text = dt.Rows(0)("Itr").ToString
            cboITRUTaxcredit.Text = dt.Rows(0)("Taxcre").ToString
            cboITRUTaxReturn.Text = dt.Rows(0)("Updretu").ToString

            ' Val turns the stored text into a number, so a null or non-numeric column shows as 0
            ' instead of blank before it is converted back to text for the box.
            txtITRUSal.Text = Val(dt.Rows(0)("Incsal").ToString)
            txtITRUHP.Text = Val(dt.Rows(0)("Inchp").ToString)
            txtITRUBP.Text = Val(dt.Rows(0)("IncBp").ToString)
            txtITRUCG.Text = Val(dt.Rows(0)("Inccg").ToString)
            txtITRUOS.Text = Val(dt.Rows(0)("Incothe").ToString)
            txtITRUTotHead.Text = Val(dt.Rows(0)("TotaddInc").ToString)
            txtITRUtotInconLastValidRet.Text = Val(dt.Rows(0)("Totinc").ToString)
            txtITRUTotIncPartBTI.Text = Val(dt.Rows(0)("TotBTI").ToString)

            txtITRUAmtPayable.Text = Val(dt.Rows(0)("Amtpay").ToString)
            txtITRUAmtRefundable.Text = Val(dt.Rows(0)("Amtref").ToString)
            txtITRUAmtPayableonLastValidRet.Text = Val(dt.Rows(0)("Amtvalidret").ToString)
            txtITRURefundClaimed.Text = Val(dt.Rows(0)("Refuclaime").ToString)
            txtITRURefundIssue.Text = Val(dt.Rows(0)("Totrefissue").ToString)
            txtITRU234F.Text = Val(dt.Rows(0)("Retofinc").ToString)
            txtITRURegularSA.Text = Val(dt.Rows(0)("Regasstax").ToString)
            txtITRUAggTaxLiaRefundIssue.Text = Val(dt.Rows(0)("Refuissue").ToString)
            txtITRUAggTaxLiaRefundNotIssue.Text = Val(dt.Rows(0)("Refunotissue").ToString)
            txtITRUAddiTaxLia.Text = Val(dt.Rows(0)("Addinc").ToString)
            txtITRUNetAmtPayable.Text = Val(dt.Rows(0)("Netmt").ToString)
            txtITRUTax140B.Text = Val(dt.Rows(0)("Taxpaid").ToString)
            txtITRURelifamt.Text = Val(dt.Rows(0)("Relief89").ToString)

            'Reason for filing Update
            Dim counter As Short
            ' Setting RowCount to 0 and then to 5 empties the reasons grid. Each flag that is True
            ' writes its code into the next free row, so the reasons are packed from the top with
            ' no gaps. For example, if only IncnotRep and Reducarfwd are True, row 0 gets 2 and
            ' row 1 gets 4.
            sprITRUReasons_Sheet1.RowCount = 0
            sprITRUReasons_Sheet1.RowCount = 5
            counter = 0
            ' The match is on the text "True", so a Boolean column converted with ToString is
            ' recognised, and DBNull (which becomes "") counts as not selected.
            If dt.Rows(0)("Retpreviously").ToString = "True" Then sprITRUReasons_Sheet1.Cells(counter, 0).Value = 1 : counter += 1
            If dt.Rows(0)("IncnotRep").ToString = "True" Then sprITRUReasons_Sheet1.Cells(counter, 0).Value = 2 : counter += 1
            If dt.Rows(0)("wrongHeadInc").ToString = "True" Then sprITRUReasons_Sheet1.Cells(counter, 0).Value = 3 : counter += 1
            If dt.Rows(0)("Reducarfwd").ToString = "True" Then sprITRUReasons_Sheet1.Cells(counter, 0).Value = 4 : counter += 1
            If dt.Rows(0)("ReduunabsDepr").ToString = "True" Then sprITRUReasons_Sheet1.Cells(counter, 0).Value = 5 : counter += 1
            If dt.Rows(0)("RedTaxcredit").ToString = "True" Then sprITRUReasons_Sheet1.Cells(counter, 0).Value = 6 : counter += 1
            If dt.Rows(0)("wrongRateTax").ToString = "True" Then sprITRUReasons_Sheet1.Cells(counter, 0).Value = 7 : counter += 1
            If dt.Rows(0)("OtherRate").ToString = "True" Then sprITRUReasons_Sheet1.Cells(counter, 0).Value = "OTH" : counter += 1

            strsql = "Select * from ITRUDep where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dt = New DataTable
            dt = GetTable(strsql)
            For i As Short = 0 To dt.Rows.Count - 1
                ' The grid grows by one row whenever the index reaches its last row, which keeps
                ' one empty row after the data. For example, with RowCount 1 the first record (i =
                ' 0) raises it to 2.
                If i >= sprITRUReturn_Sheet1.RowCount - 1 Then sprITRUReturn_Sheet1.RowCount += 1
                sprITRUReturn_Sheet1.Cells(i, 0).Text = dt.Rows(i)("DepYear")
                sprITRUReturn_Sheet1.Cells(i, 1).Text = dt.Rows(i)("RevRet")
                sprITRUReturn_Sheet1.Cells(i, 2).Text = dt.Rows(i)("UpdRet")
            Next

            strsql = "Select * from ITRUTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dt = New DataTable
            dt = GetTable(strsql)
            Dim cntr1 As Short, cntr2 As Short
            ' Payment rows are split by PaymentType: "140B(1)" goes to the first payment grid and
            ' every other value goes to the second. Each grid has its own counter, starting at the
            ' Short default of 0, so both fill from row 0 independently.
            For i As Short = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("PaymentType") = "140B(1)" Then
                    If cntr1 >= sprITRUTxPayment_Sheet1.RowCount - 1 Then sprITRUTxPayment_Sheet1.RowCount += 1
                    sprITRUTxPayment_Sheet1.Cells(cntr1, 0).Text = dt.Rows(i)("Bsrcode")
                    sprITRUTxPayment_Sheet1.Cells(cntr1, 1).Text = dt.Rows(i)("Paymdate")
                    sprITRUTxPayment_Sheet1.Cells(cntr1, 2).Text = dt.Rows(i)("Challanno")
                    sprITRUTxPayment_Sheet1.Cells(cntr1, 3).Text = dt.Rows(i)("Amt")
                    cntr1 += 1
                Else
                    If cntr2 >= sprITRUTxPayment2_Sheet1.RowCount - 1 Then sprITRUTxPayment2_Sheet1.RowCount += 1
                    sprITRUTxPayment2_Sheet1.Cells(cntr2, 0).Text = dt.Rows(i)("Bsrcode")
                    sprITRUTxPayment2_Sheet1.Cells(cntr2, 1).Text = dt.Rows(i)("Paymdate")
                    sprITRUTxPayment2_Sheet1.Cells(cntr2, 2).Text = dt.Rows(i)("Challanno")
                    sprITRUTxPayment2_Sheet1.Cells(cntr2, 3).Text = dt.Rows(i)("Amt")
                    cntr2 += 1

                End If

            Next
            ' Calling the grid change handlers directly makes the logic normally triggered by
            ' edits run once on the loaded payments. These handlers must therefore accept Nothing
            ' for both sender and e.
            sprITRUTxPayment_Change(Nothing, Nothing)
            sprITRUTxPayment2_Change(Nothing, Nothing)

            strsql = "Select * from ITRUDep where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dt = New DataTable
            dt = GetTable(strsql)
            For i As Short = 0 To dt.Rows.Count - 1
                If i >= sprITRUReturn_Sheet1.RowCount - 1 Then sprITRUReturn_Sheet1.RowCount += 1
                sprITRUReturn_Sheet1.Cells(i, 0).Text = dt.Rows(i)("DepYear").ToString
                sprITRUReturn_Sheet1.Cells(i, 1).Text = dt.Rows(i)("RevRet").ToString
                sprITRUReturn_Sheet1.Cells(i, 2).Text = dt.Rows(i)("UpdRet").ToString
            Next

        End If
    End Sub


    ''' <summary>
    ''' Clearing first stops values from an earlier load surviving in fields that the computation
    ''' fill does not set.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(sender As Object, e As EventArgs)

        Me.Cursor = Cursors.WaitCursor
        ClearForm()
        FillFromDataBase()
        Me.Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub PicSave_Click(sender As Object, e As EventArgs)
        ' Any runtime error jumps to L1, which logs the error under the given routine name,
        ' reports it, and resumes at L0 to leave the sub.
        On Error GoTo L1
        blnSaveReturn = True
        ' Assessment years are compared as strings. This orders them correctly because the fixed
        ' "YYYY-YY" layout sorts by year; for example, "2020-21" < "2021-22" sends the user to the
        ' old-form message.
        If strAY < "2021-22" Then
            OldITRMsg()
            Exit Sub
        End If

        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If
        Dim XMLFile As String
        If cboReturnType.Text = "Revised" Then
            XMLFile = DBPath & "\ITR\ITR-1U " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboReturnType.Text = "Rectification" Then
            XMLFile = DBPath & "\ITR\ITR-1U " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            XMLFile = DBPath & "\ITR\ITR-1U " & intAssesseeNo & " " & strAY & "D"
        Else
            XMLFile = DBPath & "\ITR\ITR-1U " & intAssesseeNo & " " & strAY
        End If
        Dim newDir As String = DBPath & "\ITR"
        If Not FileIO.FileSystem.DirectoryExists(newDir) Then
            FileIO.FileSystem.CreateDirectory(newDir)
        End If
        ' Any earlier file for the same assessee, year and type is deleted first, so only the
        ' newly generated content remains at that path.
        If FileIO.FileSystem.FileExists(XMLFile) Then FileIO.FileSystem.DeleteFile(XMLFile)
        Dim blnReturn As Boolean
        blnReturn = GenerateXML(XMLFile)
        If blnReturn = False Then
            ShowErrorMessage("")
        End If
        ' When blnSaveinDB is set, the generated file is also stored through clsSaveXMLtoDB under
        ' the form key "ITR1U".
        If blnSaveinDB = True Then
            Dim objDBLocal As New clsSaveXMLtoDB
            objDBLocal.savefilestoDB("ITR1U", XMLFile)
        End If
        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red
        blnSaveReturn = False
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR1 - PicSave_Click()")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub PicGenerateXML_Click(sender As Object, e As EventArgs)
        If strAY >= "2021-22" Then OldITRMsg()
        ' The free-license check on the return code must pass before any dialog is shown; if it
        ' fails, nothing is written.
        If Not CheckFreeLicense(cboReturnCode.Text) Then Exit Sub
        blnSaveReturn = False
        Dim SaveXMLFile As New SaveFileDialog
        ' The dialog opens in the XMLFolder stored in the options table, but only when that option
        ' row exists and the folder is still on disk.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'XMLFolder'").Length > 0 Then
                If Directory.Exists(dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString) Then
                    SaveXMLFile.InitialDirectory = dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString
                End If
            End If
        End If
        SaveXMLFile.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        SaveXMLFile.FilterIndex = 0
        ' Default file names: with ERI checked, the name is PAN_ITR-1U_ plus the first four
        ' characters of the AY plus _N_0001, so AY "2022-23" gives ..._2022_N_0001. Otherwise the
        ' name is assessee name_PAN followed by "1U", with R, C or T added for return type indexes
        ' 1, 2 and 3. This branch needs dtAssesseeInfo to hold at least one row.
        If chkERI.Checked = True Then
            SaveXMLFile.FileName = txtPAN.Text & "_ITR-1U_" & Strings.Left(strAY, 4) & "_N_0001"
        ElseIf cboReturnType.SelectedIndex = 1 Then
            SaveXMLFile.FileName = Trim(dtAssesseeInfo.Rows(0)("AssesseeName").ToString) & "_" & txtPAN.Text & "1UR" & Strings.Left(strAY, 4)
        ElseIf cboReturnType.SelectedIndex = 2 Then
            SaveXMLFile.FileName = Trim(dtAssesseeInfo.Rows(0)("AssesseeName").ToString) & "_" & txtPAN.Text & "1UC" & Strings.Left(strAY, 4)
        ElseIf cboReturnType.SelectedIndex = 3 Then
            SaveXMLFile.FileName = Trim(dtAssesseeInfo.Rows(0)("AssesseeName").ToString) & "_" & txtPAN.Text & "1UT" & Strings.Left(strAY, 4)
        Else
            SaveXMLFile.FileName = dtAssesseeInfo.Rows(0)("AssesseeName").ToString & "_" & txtPAN.Text & "1U" & Strings.Left(strAY, 4)
        End If
        If SaveXMLFile.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If
        strITRFile = SaveXMLFile.FileName
        ' The XML is written before the checks below. The later warnings only inform the user and
        ' never undo the file. Validation mode 1 is used here, while the Validate Data button uses
        ' mode 0.
        GenerateXML(SaveXMLFile.FileName)
        CheckXMLFileForValidation(1)
        Dim strValidationMsg As String = ""
        ' Warnings build up in strValidationMsg, each ending in a line break, and are shown
        ' together in a single box only if any exist. The income limit is 5,000,000.
        If Val(txtTotalIncome.Text) > 5000000 Then strValidationMsg = "This ITR Applicable if Taxable Income upto Rs. 50 lakh." + vbCrLf
        ' Applies only to original returns with no acknowledgement number when both dates parse.
        ' Only the month numbers are compared; for example, 15 July against 31 July raises no
        ' warning, but 31 July against 2 August does.
        If IsDate(strVerDate) And cboReturnType.Text.StartsWith("O") And txtAcknowNo.Text.Trim = "" And IsDate(mskFormDate.Text) Then
            If Format(CDate(strVerDate), "MM") <> Format(CDate(mskFormDate.Text), "MM") Then
                strValidationMsg += "Interest Calculated upto '" & strVerDate & "' and Return file on " & mskFormDate.Text & vbCrLf
            End If
        End If
        ' Warns on an original return whose code starts with "12-", where total income exceeds
        ' 250,000 and the 234F fee is zero.
        If cboReturnType.Text = "Original" And cboReturnCode.Text.StartsWith("12-") And Val(txtTotalIncome.Text) > 250000 And Val(txtInterest234F.Text) = 0 Then
            strValidationMsg += "Return Filed after due date and Fee u/s 234F is not paid." + vbCrLf
        End If
        If txtAadharId.Text = "" And txtAadharNo.Text = "" Then
            strValidationMsg += "Part A Personal Information  --  Aadhaar No. not provided" + vbCrLf
        End If
        ' For each refund bank row marked "Yes" in column 3, this looks for other assessees
        ' holding the same account number from column 2. Single quotes are doubled inside the SQL
        ' literal, and any name found is added to the warning.
        For rowcnt As Short = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            If sprSchBA_Sheet1.Cells(rowcnt, 3).Text = "Yes" Then
                strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank " &
                                    "where AccountNumber='" & Trim(sprSchBA_Sheet1.Cells(rowcnt, 2).Text).Replace("'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
                Dim strValue As String = Getsqlvalue(strsql, Nothing).ToString
                If strValue.ToString <> "" Then
                    strValidationMsg += "Bank A/C entered for Refund Details is also assign to Assessee.'" & strValue.ToString & "'" + vbCrLf
                End If
            End If
        Next
        ' Sums the amounts in column 2 of the TDS grid into a Long, so each Val result is rounded
        ' on assignment. For example, rows of 100000 and 50000 total 150000; salary fields adding
        ' up to 120000 then trigger the warning.
        If sprTDS16AB_Sheet1.NonEmptyRowCount > 0 Then
            Dim dblTotTDS As Long = 0
            For intTDSRowCnt As Int16 = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                dblTotTDS += Val(sprTDS16AB_Sheet1.Cells(intTDSRowCnt, 2).Value)
            Next
            If Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text) < dblTotTDS Then
                strValidationMsg += "Total Salary in Salary head Rs. " & (Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text)).ToString & " should be same as 'The amount of salary disclosed in Schedule Salary TDS. Rs." & dblTotTDS.ToString
            End If
        End If
        If strValidationMsg <> "" Then
            MessageBox.Show(strValidationMsg, "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub PicValidateData_Click(sender As Object, e As EventArgs)
        CheckXMLFileForValidation(0)
    End Sub
    Private Sub PicPreview_Click(sender As Object, e As EventArgs)
        On Error GoTo L1
        Me.Cursor = Cursors.WaitCursor
        ' Preview runs only for license type P or F, in either case. Any other type gets the
        ' free-version message instead.
        If UCase(LicenseType) = "P" Or UCase(LicenseType) = "F" Then
            PopulateITRSync()
        Else
            FreeMessage()
        End If

        Me.Cursor = Cursors.Default
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR1 - PicPreview_Click()")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub picValidateXML_Click(sender As Object, e As EventArgs)
        On Error GoTo L1
        Dim XMLValid As New XMLValidation
        ' Errors from the XML validator are caught and logged under the routine name in the same
        ' way as the save handler.
        XMLValid.ITRSelection("1", "")
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR1 - picValidateXML_Click()")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub PicImportXML_Click(sender As Object, e As EventArgs)
        Dim OpenFile As New OpenFileDialog
        OpenFile.DefaultExt = ".xml"
        OpenFile.Filter = "XML File (*.xml)|*.xml"
        ' Cancelling leaves the form untouched, because ClearForm runs only after a file is
        ' chosen. A successful import reveals btnSaveToComputation.
        If OpenFile.ShowDialog = DialogResult.Cancel Then Exit Sub
        ClearForm()
        ImportITRReturn(OpenFile.FileName)
        lblFillFrom.Text = "Form XML File"
        lblFillFrom.ForeColor = Color.Blue
        btnSaveToComputation.Visible = True
    End Sub

    Private Sub PicFillFrmComputation_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    Private Sub PicGenerateXML_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
    End Sub

    Private Sub PicImportXML_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub

    Private Sub PicNonEReturnAckno_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub PicPreview_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
    End Sub

    Private Sub PicPrint_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicPrint, "Print [F9]")
    End Sub

    Private Sub PicSave_MouseEnter(sender As Object, e As EventArgs)
        ' The tooltip is rebuilt on every hover, so it always shows the current DBPath.
        ToolTip1.SetToolTip(PicSave, "Data Saved in ( " & DBPath & "\ITR) [F3]")
    End Sub

    Private Sub PicUploadReturn_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub

    Private Sub PicValidateData_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub

    Private Sub picValidateXML_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

    Private Sub sprValidation_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs)
        ' Validation rows carry the target tab in the column 0 tag and a control name in the
        ' column 1 tag. Clicking a row that has a control tag switches to that tab and focuses the
        ' first control of that name, searching nested containers.
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            ITRTab.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim objctrl As New Control
            objctrl = Controls.Find(sprValidation_Sheet1.Cells(e.Row, 1).Tag, True).FirstOrDefault
            objctrl.Focus()
        End If
    End Sub
    ''' <summary>
    ''' AdvanceNext is raised when the user moves forward past the last cell, so adding a row lets
    ''' bank entry continue without a separate add button.
    ''' </summary>
    Private Sub sprSchBA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' The portal login work runs on a new BackgroundWorker per click, keeping the form responsive.
    ''' DoWork runs on a pool thread and so must not touch controls directly. RunWorkerCompleted is
    ''' raised back on the UI thread when the worker is started from it.
    ''' </summary>
    Private Sub PicUploadReturn_Click(sender As Object, e As EventArgs)
        Dim bwDitLogin As New BackgroundWorker
        AddHandler bwDitLogin.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler bwDitLogin.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted
        bwDitLogin.RunWorkerAsync()
    End Sub
End Class
