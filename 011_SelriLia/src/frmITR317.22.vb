' Builds, checks, previews and re-imports an income tax return held in the form's text boxes and
' spread sheets. PicGenerateXML_Click first checks the assessment year and the license type. It
' then calls GenerateXML and CheckXMLFileForValidation, and only after that gathers cross-schedule
' warnings into one message box. PicImportXML_Click clears the form and hands the chosen file to
' ImportFromXML. That routine fills each section in a fixed order, then replays the grids' Change
' handlers so derived totals are recomputed. WriteErrorFile writes one line per row into the
' validation grid, and strVerDate feeds the interest-date warning.
Imports System.Xml
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes strText into column 0 of row IntRowNum of the validation grid. Below 50 rows no row
    ''' is added, so the caller must pass an index that already exists.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)

        ' Once the grid holds 50 or more rows, each call adds one row first. For example, RowCount
        ' 50 becomes 51, so writing to index 50 stays in range.
        If sprValidation_Sheet1.RowCount >= 50 Then
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText

    End Sub

    Private Sub PicGenerateXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click
        ' Any runtime error jumps to err_Renamed, where it is logged under the procedure name and
        ' reported. Execution then resumes at exit_Renamed.
        On Error GoTo err_Renamed
        Dim i As Short
        Dim dblScheduleALTotal As Double
        ' This is a plain string comparison, which works because years share the "YYYY-YY" shape.
        ' "2017-18" sorts below "2018-19" and continues, while "2019-20" sorts above it and stops
        ' here.
        If TPITRMod1.strAY >= "2018-19" Then
            MsgBox("Retun form in Old Format of AY 2017-18. New ITR form for AY 2018-19 is not yet Notified from DIT. " & "Once it notified, will be updated in s/w. " & Chr(34) & ", vbInformation + vbOKOnly")
            Exit Sub
        End If
        ' Only license type "P" may generate the XML; every other value shows a message and exits.
        If TPITRMod1.LicenseType <> "P" Then
            MsgBox("Contact BradeVex Pvt. Ltd. to subscriber e-Return Support.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The warnings below are collected only after the XML has been generated and checked, so
        ' they are informational and do not stop generation.
        blnSaveReturn = False
        GenerateXML("")
        CheckXMLFileForValidation(1)
        Dim strMsg As String
        Dim strBankAC As String
        strMsg = ""
        ' Val turns blank or non-numeric cells into 0, so empty cells add nothing to the
        ' movable-asset total.
        For i = 0 To sprSchAlMobable_Sheet1.NonEmptyRowCount - 1
            dblScheduleALTotal = dblScheduleALTotal + Val(sprSchAlMobable_Sheet1.Cells(i, 1).Value)
        Next

        ' The warning fires only when every asset source is empty and total income is strictly
        ' above 5,000,000. For example, 5,000,001 with nothing filled warns, but exactly 5,000,000
        ' does not.
        If (Val(txtScheduleAL.Text) = 0) And (dblScheduleALTotal = 0) And (sprImmovableAsset_Sheet1.NonEmptyRowCount = 0) And (sprAOPDetails_Sheet1.NonEmptyRowCount = 0) And (Val(txtBalanceTotalIncome.Text) > 5000000) Then
            strMsg = "* Total Income is greater than 50 Lakhs,but Schedule AL is not filled." & vbNewLine
        End If

        ' The check runs only for account numbers longer than 5 characters. Backslashes are
        ' doubled and single quotes doubled before the number is embedded in the SQL. The subquery
        ' looks for the same account under any other assessee number, and a non-empty name
        ' returned adds a warning.
        If Len(txtBankAcNumber.Text) > 5 Then
            strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Replace(Replace(Trim(txtBankAcNumber.Text), "\", "\\"), "'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
            strBankAC = Getsqlvalue(strsql, Nothing).ToString
            If strBankAC <> "" Then
                strMsg = strMsg & "* Bank A/C entered for Refund Details is also assign to Assessee.'" & strBankAC.ToString & "' please check." & vbNewLine
            End If
        End If

        ' Fires when row 23 and rows 81 and 83 to 86 of column 6 on the balance sheet are all
        ' zero.
        If (Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) = 0) And (Val(sprBalanceSheet_Sheet1.Cells(81, 6).Value)) = 0 And (Val(sprBalanceSheet_Sheet1.Cells(83, 6).Value)) = 0 And (Val(sprBalanceSheet_Sheet1.Cells(84, 6).Value)) = 0 And (Val(sprBalanceSheet_Sheet1.Cells(85, 6).Value)) = 0 And (Val(sprBalanceSheet_Sheet1.Cells(86, 6).Value)) = 0 Then
            strMsg = strMsg & "* Please ensure that the relevant fields of Profit & Loss and Balance Sheet (if account not maintained then point no.6) are filled, else Return of Income may be treated as defective u/s 139(9)." & vbNewLine
        End If
        ' Fires when the balance sheet cell at row 23 is zero but P&L row 31 is positive.
        If (Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) = 0) And Val(sprPLAccount_Sheet1.Cells(31, 6).Value) > 0 Then
            strMsg = strMsg & "* You have filled Profit & Loss a/c but Balance Sheet is not filled." & vbNewLine
        End If

        ' Rows 134 and 135 are checked here, and rows 139 and 140 below, by the same two tests.
        ' For example, 134 = 0 and 135 = 1000 trigger both tests and add two lines.
        If Val(sprPLAccount_Sheet1.Cells(135, 6).Value) <> 0 And Val(sprPLAccount_Sheet1.Cells(134, 6).Value) = 0 Then
            strMsg = strMsg & "* Gross receipts to be entered in the Profit and loss A/c if Gross Profit entered." & vbNewLine
        End If
        If Val(sprPLAccount_Sheet1.Cells(135, 6).Value) > Val(sprPLAccount_Sheet1.Cells(134, 6).Value) Then
            strMsg = strMsg & "* Gross Receipts should be greater than the Gross Profit entered." & vbNewLine
        End If


        If Val(sprPLAccount_Sheet1.Cells(140, 6).Value) <> 0 And Val(sprPLAccount_Sheet1.Cells(139, 6).Value) = 0 Then
            strMsg = strMsg & "* Gross Receipts to be entered in the Profit and Loss A/c if Gross Profit entered." & vbNewLine
        End If
        If Val(sprPLAccount_Sheet1.Cells(140, 6).Value) > Val(sprPLAccount_Sheet1.Cells(139, 6).Value) Then
            strMsg = strMsg & "* Gross Receipts should be greater than the Gross Profit entered." & vbNewLine
        End If

        ' Sums BP rows 4 to 8 and row 14 of column 5. The warning fires only when that sum is
        ' positive and larger than P&L row 26; for example, a sum of 50,000 against 40,000 warns.
        If Val(sprPLAccount_Sheet1.Cells(26, 6).Value) < (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(8, 5).Value) + Val(sprSchBP_Sheet1.Cells(14, 5).Value)) And (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(8, 5).Value) + Val(sprSchBP_Sheet1.Cells(14, 5).Value)) > 0 Then
            strMsg = strMsg & "* Income/Receipts credited to P and L A/c have been Rs." & Val(sprPLAccount_Sheet1.Cells(25, 6).Value).ToString & " should be same as Schedule BP Sr.No (3 + 5) Rs." & (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(13, 5).Value)).ToString & vbNewLine
        End If

        ' Each amount in Schedule BP must not exceed the matching schedule's total. For example,
        ' BP row 5 at 120,000 against an annual letable value of 100,000 adds this line.
        If Val(sprSchBP_Sheet1.Cells(5, 5).Value) > Val(txtTotalAnnualLetableValue.Text) Then
            strMsg = strMsg & "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(5, 5).Value).ToString & "  should be fully offered in Schedule HP Rs. " & Val(txtTotalAnnualLetableValue.Text).ToString & vbNewLine
        End If
        If Val(sprSchBP_Sheet1.Cells(4, 5).Value) > Val(txtSalaryIncome.Text) Then
            strMsg = strMsg & "* Income/Receipts, that have been reduced at Sr.No.3 Salary of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(4, 5).Value).ToString & "  should be fully offered in Schedule Salary Rs. " & Val(txtSalaryIncome.Text).ToString & vbNewLine
        End If
        If Val(sprSchBP_Sheet1.Cells(7, 5).Value) > Val(txtTotalOtherSourcesIncome.Text) Then
            strMsg = strMsg & "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(7, 5).Value).ToString & "  should be fully offered in Schedule Other Sources Rs. " & Val(txtTotalOtherSourcesIncome.Text).ToString & vbNewLine
        End If
        If Val(sprSchBP_Sheet1.Cells(14, 5).Value) > Val(txtISchEITotal.Text) Then
            strMsg = strMsg & "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(13, 5).Value).ToString & "  should be fully offered in Schedule EI Rs. " & Val(txtISchEITotal.Text).ToString & vbNewLine
        End If

        ' Applies only when the return type starts with "O", the receipt number is blank and both
        ' dates parse. Only the two-digit month is compared, so the same month in different years
        ' counts as matching.
        If IsDate(strVerDate) And (cboReturnType.Text.StartsWith("O")) And (txtReceiptNo.Text.Trim = "") And IsDate(mskFormDate.Text) Then
            If Format(CDate(strVerDate), "MM") <> Format(CDate(mskFormDate.Text), "MM") Then
                strMsg = strMsg & "* Interest Calculated upto '" & strVerDate & "' and Return file on " & mskFormDate.Text
            End If
        End If
        ' Fires when the BP row 55 amount is positive while P&L rows 3 and 137 add up to zero.
        If Val(sprSchBP_Sheet1.Cells(55, 5).Value) > 0 And (Val(sprPLAccount_Sheet1.Cells(3, 6).Value) + Val(sprPLAccount_Sheet1.Cells(137, 6).Value) = 0) Then
            strMsg = strMsg & "Schedule BP: Opted Deemed Sec 44AD but Gross Receipt not entered in Profit & Loss A/c."
        End If

        ' All collected lines appear in one box; nothing is shown when no check fired.
        If strMsg <> "" Then
            MsgBox(strMsg, MsgBoxStyle.Information)
        End If

exit_Renamed:
        Exit Sub
err_Renamed:
        Dim strProcName As String
        strProcName = "frmITR317 - PicGenerateXML_Click"
        Call ClsError.LogError(strProcName)
        Call ClsError.ReportErrors()
        Resume exit_Renamed

    End Sub


    ''' <summary>
    ''' Runs WordPrint and then resets the cursor; errors are logged and reported like the generate
    ''' handler.
    ''' </summary>
    Private Sub PicPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        On Error GoTo err_Renamed

        WordPrint()
        Me.Cursor = Cursors.Default
exit_Renamed:
        Exit Sub
err_Renamed:
        Dim strProcName As String
        strProcName = "frmITR416 - PicPreview_Click"
        Call ClsError.LogError(strProcName)
        Call ClsError.ReportErrors()
        Resume exit_Renamed

    End Sub

    ''' <summary>
    ''' Cancelling the dialog restores the cursor and leaves the form untouched.
    ''' </summary>
    Private Sub PicImportXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicImportXML.Click
        Me.Cursor = Cursors.WaitCursor

        Dim OpenFileDialog As New OpenFileDialog()

        OpenFileDialog.DefaultExt = ".xml"
        OpenFileDialog.Filter = "XML File (*.xml)|*.xml"
        If (OpenFileDialog.ShowDialog() = DialogResult.Cancel) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The form is cleared before import so values from the earlier return do not mix with
        ' imported ones.
        ClearForm()
        ImportFromXML(OpenFileDialog.FileName)

        ' The label records that the current data came from an imported XML.
        lblFillFrom.Text = "From Import XML" : lblFillFrom.ForeColor = Color.Blue

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Loads the chosen XML and fills each section of the form through its own import routine. The
    ''' grids' Change handlers are then called so running totals match the imported values.
    ''' </summary>
    Private Sub ImportFromXML(ByVal FileName As String)
        Dim myXmlDocument As New XmlDocument()
        ' With no resolver, Load does not fetch external DTDs or entities named in the file.
        myXmlDocument.XmlResolver = Nothing
        myXmlDocument.Load(FileName)

        Dim strNodesName As String

        ' The prefix is handed to every import routine for building qualified node names. nsmgr
        ' binds that prefix to the return's namespace URI.
        strNodesName = "ITRForm:"
        Dim nsmgr As New XmlNamespaceManager(myXmlDocument.NameTable)
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")


        ImportPartA_GEN1(myXmlDocument, strNodesName, "PartA_GEN1", nsmgr)
        ImportPartA_GEN2(myXmlDocument, strNodesName, "PartA_GEN2", nsmgr)
        ImportPARTA_BS(myXmlDocument, strNodesName, "PARTA_BS", nsmgr)
        ImportPartA_PL(myXmlDocument, strNodesName, "PARTA_PL", nsmgr)
        ImportPartA_OI(myXmlDocument, strNodesName, "PARTA_OI", nsmgr)
        ImportPARTA_QD(myXmlDocument, strNodesName, "PARTA_QD", nsmgr)
        ImportVerification_TRP_SchS(myXmlDocument, strNodesName, nsmgr)
        ImportScheduleHP(myXmlDocument, strNodesName, "ScheduleHP", nsmgr)
        ImportITR3ScheduleBP(myXmlDocument, strNodesName, "ITR3ScheduleBP", nsmgr)
        ImportScheduleDPM(myXmlDocument, strNodesName, "ScheduleDPM", nsmgr)
        ImportScheduleDOA(myXmlDocument, strNodesName, "ScheduleDOA", nsmgr)
        ImportScheduleDEP_DCG(myXmlDocument, strNodesName, nsmgr)

        ImportScheduleESR_OS(myXmlDocument, strNodesName, nsmgr)
        ImportScheduleCGFor23(myXmlDocument, strNodesName, "ScheduleCGFor23", nsmgr)

        ' Called between the capital-gains import and the loss set-off schedules. Keep it after
        ' ImportScheduleCGFor23 so it runs on the imported capital-gains rows.
        CalculateTotalCG()
        ImportScheduleCYLA(myXmlDocument, strNodesName, "ScheduleCYLA", nsmgr)
        ImportScheduleBFLA(myXmlDocument, strNodesName, "ScheduleBFLA", nsmgr)
        ImportScheduleCFL(myXmlDocument, strNodesName, "ScheduleCFL", nsmgr)
        ImportITR3ScheduleUD(myXmlDocument, strNodesName, nsmgr)

        ImportSchedule10A(myXmlDocument, strNodesName, "Schedule10A", nsmgr)
        ImportSchedule10AA(myXmlDocument, strNodesName, "Schedule10AA", nsmgr)
        ImportSchedule80G(myXmlDocument, strNodesName, "Schedule80G", nsmgr)
        ImportSchedule80_IA(myXmlDocument, strNodesName, "Schedule80_IA", nsmgr)
        ImportSchedule80_IB(myXmlDocument, strNodesName, "Schedule80_IB", nsmgr)
        ImportSchedule80_IC(myXmlDocument, strNodesName, "Schedule80_IC", nsmgr)
        ImportScheduleVIA(myXmlDocument, strNodesName, "ScheduleVIA", nsmgr)
        ImportITRScheduleAMT(myXmlDocument, strNodesName, "ITRScheduleAMT", nsmgr)

        ImportScheduleAMTC16(myXmlDocument, strNodesName, "ITRScheduleAMTC", nsmgr)

        ImportSchedule_SPI_SI_IF_EI_IT_TDS1_TDS2_TDS3_TCS(myXmlDocument, strNodesName, nsmgr)
        ' Each Change handler is called directly with a dummy sender and a ChangeEventArgs for row
        ' 0, column 0 on a new SpreadView. These handlers therefore must not rely on sender or the
        ' reported cell to do their recalculation.
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))

        ImportItrScheduleFsiAy2014(myXmlDocument, strNodesName, "ItrScheduleFsiAy2014", nsmgr)
        ImportScheduleTR1(myXmlDocument, strNodesName, "ScheduleTR1", nsmgr)
        ImportScheduleFA(myXmlDocument, strNodesName, "ScheduleFA", nsmgr)
        ImportSchedule5A2014(myXmlDocument, strNodesName, "Schedule5A2014", nsmgr)

        ImportScheduleAL(myXmlDocument, strNodesName, "ScheduleAL", nsmgr)


        ImportPartB_TI(myXmlDocument, strNodesName, "PartB-TI", nsmgr)
        ImportPartB_TTI(myXmlDocument, strNodesName, "PartB_TTI", nsmgr)

        ' A second batch of Change handlers runs after Part B is imported. sprTDS16, sprTCS and
        ' sprTDS16A run twice, once before and once after Part B.
        sprCGDeduct_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprCGDeduct), 0, 0))
        spr80GA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GA), 0, 0))
        spr80GB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GB), 0, 0))
        spr80GC_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GC), 0, 0))
        spr80GD_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GD), 0, 0))


        sprIncChargebleIT3_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0))

        sprSch10A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10A), 0, 0))
        sprSch10AA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))
        sprSchIFPartenerDetail_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0))
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprITR2SchdTR_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0))
    End Sub

    ''' <summary>
    ''' Holds the verification date as text. The generate check uses it only when IsDate accepts it,
    ''' comparing its month with the form date.
    ''' </summary>
    Private strVerDate As String
End Class
