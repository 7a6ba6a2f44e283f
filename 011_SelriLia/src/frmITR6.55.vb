' Loads the dividend distribution and buy-back schedules from the database into four spreadsheet
' grids, and handles the toolbar picture clicks that refill the form, save it, validate it,
' generate XML and preview the return. Saving and XML generation both go through GenerateXML:
' saving passes a file name built from the shared folder, the assessee number, the year and the
' form type, while generation passes an empty name. blnSaveReturn is set just before each of those
' calls, True from save and False from generation. Saving and generation refuse years from
' "2016-17" on. Most handlers trap runtime errors, log them under the form and method name, report
' them and return.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Dim blnSaveReturn As Boolean
    Private Sub FillScheduleDDT_BBS()
        On Error GoTo ErrHandler
        Dim udtDDT As System.Data.DataTable
        Dim i As Integer

        Dim j As Integer

        ' Records are written one per column, starting at column 4, so columns 0 to 3 are never
        ' touched here.
        j = 4

        udtDDT = New System.Data.DataTable
        ' Each of the four queries filters on the current assessee number and assessment year,
        ' with single quotes in the year doubled so they stay inside the SQL literal.
        strsql = "select * from DDTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' "
        udtDDT = GetTable(strsql)
        For i = 0 To udtDDT.Rows.Count - 1
            ' Adds a column whenever j reaches the last one, so one empty column always follows
            ' the last record; e.g. with 6 columns, j=4 fits, but j=5 meets 5 >= 5 and the grid
            ' grows to 7.
            If j >= sprDDT_Sheet1.ColumnCount - 1 Then
                sprDDT_Sheet1.ColumnCount += 1
            End If

            ' Rows 0 to 10 of the column each hold one fixed field of a DDT record; a database
            ' null becomes empty text.
            sprDDT_Sheet1.Cells(0, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("DeclarationDate")), "", udtDDT.Rows(i).Item("DeclarationDate"))
            sprDDT_Sheet1.Cells(1, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("RateType")), "", udtDDT.Rows(i).Item("RateType"))
            sprDDT_Sheet1.Cells(2, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("InterimRate")), "", udtDDT.Rows(i).Item("InterimRate"))
            sprDDT_Sheet1.Cells(3, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("FinalRate")), "", udtDDT.Rows(i).Item("FinalRate"))
            sprDDT_Sheet1.Cells(4, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("Dividend_Amt")), "", udtDDT.Rows(i).Item("Dividend_Amt"))
            sprDDT_Sheet1.Cells(5, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("AdditionalTax")), "", udtDDT.Rows(i).Item("AdditionalTax"))
            sprDDT_Sheet1.Cells(6, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("SC")), "", udtDDT.Rows(i).Item("SC"))
            sprDDT_Sheet1.Cells(7, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("EduCess")), "", udtDDT.Rows(i).Item("EduCess"))
            sprDDT_Sheet1.Cells(8, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("TotalTaxpayable")), "", udtDDT.Rows(i).Item("TotalTaxpayable"))
            sprDDT_Sheet1.Cells(9, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("InterestPayable")), "", udtDDT.Rows(i).Item("InterestPayable"))
            sprDDT_Sheet1.Cells(10, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("Additional_TaxPlusInt")), "", udtDDT.Rows(i).Item("Additional_TaxPlusInt"))
            j += 1
        Next
        ' Payment rows for the same assessee and year go one record per row, starting at row 0.
        strsql = "select * from DDTPDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' "
        udtDDT = GetTable(strsql)
        For i = 0 To udtDDT.Rows.Count - 1
            ' Same spare-line rule as the columns above, applied to rows; e.g. with RowCount 3,
            ' i=2 grows it to 4.
            If i >= sprDDTDetails_Sheet1.RowCount - 1 Then
                sprDDTDetails_Sheet1.RowCount += 1
            End If

            sprDDTDetails_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("SrNo")), "", udtDDT.Rows(i).Item("SrNo"))
            sprDDTDetails_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("DepositDate")), "", udtDDT.Rows(i).Item("DepositDate"))
            sprDDTDetails_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("BankName")), "", udtDDT.Rows(i).Item("BankName"))
            sprDDTDetails_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("BranchName")), "", udtDDT.Rows(i).Item("BranchName"))
            sprDDTDetails_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("BSRCode")), "", udtDDT.Rows(i).Item("BSRCode"))
            sprDDTDetails_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("ChallanSrNo")), "", udtDDT.Rows(i).Item("ChallanSrNo"))
            ' Amount is assigned to Value rather than Text, so the cell gets the stored amount
            ' itself; a null still becomes an empty string.
            sprDDTDetails_Sheet1.Cells(i, 6).Value = IIf(IsDBNull(udtDDT.Rows(i).Item("Amount")), "", udtDDT.Rows(i).Item("Amount"))
        Next
        'BBS
        udtDDT = New System.Data.DataTable
        ' The BBS summary grid again starts at column 4, so the counter is reset after the DDT
        ' loops.
        j = 4
        strsql = "select * from BBSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' "
        udtDDT = GetTable(strsql)
        For i = 0 To udtDDT.Rows.Count - 1
            If j >= sprBBS_Sheet1.ColumnCount - 1 Then
                sprBBS_Sheet1.ColumnCount += 1
            End If

            ' The BBS grid uses rows 0 to 11, one more field per record than the DDT grid.
            sprBBS_Sheet1.Cells(0, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("DeclarationDate")), "", udtDDT.Rows(i).Item("DeclarationDate"))
            sprBBS_Sheet1.Cells(1, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("AmtConsideration")), "", udtDDT.Rows(i).Item("AmtConsideration"))
            sprBBS_Sheet1.Cells(2, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("AmtReceive")), "", udtDDT.Rows(i).Item("AmtReceive"))
            sprBBS_Sheet1.Cells(3, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("DisIncome")), "", udtDDT.Rows(i).Item("DisIncome"))
            sprBBS_Sheet1.Cells(4, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("AdditionIncome")), "", udtDDT.Rows(i).Item("AdditionIncome"))
            sprBBS_Sheet1.Cells(5, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("Surcharge")), "", udtDDT.Rows(i).Item("Surcharge"))
            sprBBS_Sheet1.Cells(6, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("EduCess")), "", udtDDT.Rows(i).Item("EduCess"))
            sprBBS_Sheet1.Cells(7, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("TotalTaxpayable")), "", udtDDT.Rows(i).Item("TotalTaxpayable"))
            sprBBS_Sheet1.Cells(8, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("InterestPayable")), "", udtDDT.Rows(i).Item("InterestPayable"))
            sprBBS_Sheet1.Cells(9, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("Additional_TaxPlusInt")), "", udtDDT.Rows(i).Item("Additional_TaxPlusInt"))
            sprBBS_Sheet1.Cells(10, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("TaxPlusInterest")), "", udtDDT.Rows(i).Item("TaxPlusInterest"))
            sprBBS_Sheet1.Cells(11, j).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("NetPayable")), "", udtDDT.Rows(i).Item("NetPayable"))
            j += 1
        Next
        ' BBS payment rows follow the same row-per-record layout as the DDT payment grid.
        strsql = "select * from BBSPDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' "
        udtDDT = GetTable(strsql)
        For i = 0 To udtDDT.Rows.Count - 1
            If i >= sprBBSDetail_Sheet1.RowCount - 1 Then
                sprBBSDetail_Sheet1.RowCount += 1
            End If

            sprBBSDetail_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("SrNo")), "", udtDDT.Rows(i).Item("SrNo"))
            sprBBSDetail_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("DepositDate")), "", udtDDT.Rows(i).Item("DepositDate"))
            sprBBSDetail_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("BankName")), "", udtDDT.Rows(i).Item("BankName"))
            sprBBSDetail_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("BranchName")), "", udtDDT.Rows(i).Item("BranchName"))
            sprBBSDetail_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("BSRCode")), "", udtDDT.Rows(i).Item("BSRCode"))
            sprBBSDetail_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(udtDDT.Rows(i).Item("ChallanSrNo")), "", udtDDT.Rows(i).Item("ChallanSrNo"))
            sprBBSDetail_Sheet1.Cells(i, 6).Value = IIf(IsDBNull(udtDDT.Rows(i).Item("Amount")), "", udtDDT.Rows(i).Item("Amount"))
        Next
ExitProc:
        Exit Sub
' Any runtime error jumps here, leaving the grids holding whatever was filled before the failure;
' Resume ExitProc clears the error and leaves.
ErrHandler:
        LogError("frmITR6 - FillScheduleDDT_BBS")
        ReportErrors()
        Resume ExitProc
    End Sub
    Private Sub PicFillFrmComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click
        On Error GoTo ErrHandler
        Me.Cursor = Cursors.WaitCursor
        ' The form is cleared first so values from an earlier fill cannot stay in fields that the
        ' new fill leaves empty.
        ClearForm()
        FillFromDataBase()
        Me.Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = System.Drawing.Color.Blue

ExitProc:
        Exit Sub
ErrHandler:
        LogError("frmITR6 - PicFillFrmComputation_Click")
        ReportErrors()
        Resume ExitProc
    End Sub
    Private Sub PicSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSave.Click
        blnSaveReturn = True
        ' The years are compared as text, which orders these fixed-width strings by year; e.g.
        ' "2015-16" passes and "2017-18" is stopped with the message.
        If txtAY.Text >= "2016-17" Then
            MsgBox("Return form For A.Y. 2016-17 is not notified." & vbNewLine &
                   "We are providing the ITR Return Form temporarily for A.Y. 2016-17 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.", vbInformation)
            Exit Sub
        End If

        ' Without a shared folder path there is nowhere to write the file, so the save stops here.
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings." & _
                    "After that Click here to Save Data.")
            Exit Sub
        End If
        Dim fileName As String
        ' The form type picks a one-letter suffix: Revised adds R, the 143(1) intimation adds I,
        ' the 139(9) defective return adds D, and any other type adds none; e.g. assessee 25, year
        ' "2015-16", Revised gives DBPath\ITR\ITR-6 25 2015-16R, with no extension.
        If cboFormType.Text = "Revised" Then
            fileName = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "R"
        Else
            If cboFormType.Text = "Intimation u/s143(1)" Then
                fileName = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "I"
            Else
                If cboFormType.Text = "Defective Return u/s139(9)" Then
                    fileName = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "D"
                Else
                    fileName = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY
                End If
            End If
        End If

        Dim strFilefolder As String = DBPath & "\ITR"

        ' The ITR subfolder is created on first use so the write below has a target.
        If My.Computer.FileSystem.DirectoryExists(strFilefolder) = False Then
            My.Computer.FileSystem.CreateDirectory(strFilefolder)
        End If

        ' An existing file of the same name is removed before it is regenerated.
        If My.Computer.FileSystem.FileExists(fileName) Then
            My.Computer.FileSystem.DeleteFile(fileName)
        End If

        GenerateXML(fileName)

        ' When blnSaveinDB is set, the written file is also stored in the database under the key
        ' "ITR6".
        If blnSaveinDB Then
            Dim clsXML As New clsSaveXMLtoDB
            clsXML.savefilestoDB("ITR6", fileName)
        End If
        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red


    End Sub
    Private Sub PicValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicValidateData.Click
        ' Passes 0 to the shared validation routine, while XML generation passes 1 after building
        ' its file.
        CheckXMLFileForValidation(0)
    End Sub
    Private Sub PicGenerateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click
        On Error GoTo ErrHandler
        If txtAY.Text >= "2016-17" Then
            MsgBox("Retun form in Old Format of AY 2015-16. New ITR form for AY 2016-17 is not yet Notified from DIT. Once it notified, will be updated in s/w. ", vbInformation + vbOKOnly)
            Exit Sub
        End If

        ' Only license type "P" may generate the XML; any other type gets the message and stops.
        If Not LicenseType = "P" Then
            MsgBox("Contact Contoso Software Corporation to subscriber e-Return Support.", MsgBoxStyle.Information)
            Exit Sub
        End If
        blnSaveReturn = False
        ' An empty file name is passed here, unlike the save path, which passes the full file
        ' name.
        GenerateXML("")
        CheckXMLFileForValidation(1)


ExitProc:
        Exit Sub
ErrHandler:
        LogError("frmITR6 - PicGenerateXML_Click")
        ReportErrors()
        Resume ExitProc
    End Sub

    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        On Error GoTo ErrHandler
        Me.Cursor = Cursors.WaitCursor

        ' The old-style preview builds a Crystal report from the ITR6-15 template; otherwise the
        ' Word print routine is used.
        If chkOldStyle.Checked Then
            ReportToPreview = Nothing

            ReportToPreview = New CrystalDecisions.CrystalReports.Engine.ReportClass

            ReportToPreview.FileName = Application.StartupPath & "\Report\ITR6-15.rpt"


            ReportToPreview.Load(Application.StartupPath & "\Report\ITR6-15.rpt")
            ' Print rows for this assessee and year are deleted first, so the SaveTablePrint calls
            ' below fill the table afresh and rows from an earlier preview are not added to.
            strsql = "Delete From IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString.Replace("'", "''") & "'"
            RunSql(strsql)
            SaveTablePrintIT()
            SaveTablePrintTDS2()
            SaveTablePrintTCS()
            SaveTablePrintBankAccount()
            ' The Preview calls run after the print tables are filled and before the report is
            ' handed to the viewer, so the viewer receives the report only after every section
            ' call has run.
            PreviewGeneralInfo()
            PreviewCompanyDetails()
            PreviewPartABS()
            PreviewPartAPL()
            PreviewPartAOI()
            PreviewScheduleQD()
            PreviewPartBTI()
            PreviewPartBTTI()

            PreviewScheduleHP()
            PreviewScheduleBP()
            PreviewScheduleDPM()
            PreviewScheduleDOA()
            PreviewScheduleDEP()

            PreviewScheduleDCG()
            PreviewScheduleESR()
            PreviewScheduleCG()
            PreviewScheduleOS()
            PreviewScheduleCYLA()
            PreviewScheduleBFLA()
            PreviewScheduleCFL()
            PreviewScheduleUD()
            PreviewSchedule10A()
            PreviewSchedule10AA()
            PreviewSchedule80G()
            PreviewSchedule80IA()
            PreviewSchedule80IB()
            PreviewSchedule80IC()
            PreviewScheduleVIA()
            PreviewScheduleMAT()
            PreviewScheduleMATC()
            PreviewScheduleDDT()
            PreviewScheduleBBS()
            PreviewScheduleFSI()
            PreviewScheduleEI()
            PreviewScheduleSI()
            PreviewScheduleTR()
            PreviewScheduleFA()
            PreviewSubReport()

            ' The shared viewer form shows the report built above.
            frmReportViewerSrc.CrystalReportViewer1.ReportSource = ReportToPreview
            frmReportViewerSrc.Show()
        Else
            WordPrint()
        End If

        Me.Cursor = Cursors.Default

ExitProc:
        Exit Sub
' An error in any of the preview steps skips the remaining sections and the viewer, then is logged
' and reported.
ErrHandler:
        LogError("frmITR6 - PicPreview_Click")
        ReportErrors()
        Resume ExitProc
    End Sub


End Class
