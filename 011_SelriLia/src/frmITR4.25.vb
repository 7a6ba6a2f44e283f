' Gates XML generation on assessment year and license, writes validation messages into a grid, and
' builds the printed return. On the old-style preview path, the assessee's IT_TablePrint rows for
' the year are deleted first. Each SaveTablePrint routine then refills them from one grid (bank
' account rows also take text boxes), tagged by a Description value. A Crystal report file is
' loaded, and PreviewSubreport binds each subreport to the rows with its matching Description. The
' steps share the module-level strsql, intAssesseeNo, strAY and ReportToPreview, so they must run
' in this order on one thread.
Imports System.IO
Imports SelriLia.TPITRMod1

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

#Region " Write Error into  Error file "
    ''' <summary>
    ''' Writes strText into column 0 of the given row of the validation grid; callers choose the row
    ''' number.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        '*********************************************************
        'Description : This procedure writes an error line into the validation grid
        '*********************************************************

        If sprValidation_Sheet1.RowCount >= 50 Then
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText

    End Sub
#End Region

#Region "GEN XML"
    Private Sub PicGenerateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click
        '*********************************************************
        'Description : This Procedure is used for Genrate XML
        '*********************************************************

        On Error GoTo L1
        ' This is a string comparison, not a numeric one, so it works only because years share the
        ' "YYYY-YY" shape: "2015-16" sorts below "2016-17" at the fourth character and passes,
        ' while "2016-17" or later stops here.
        If strAY >= "2016-17" Then
            MsgBox("Retun form in Old Format of AY 2015-16. New ITR form for AY 2016-17 is not yet Notified from DIT. Once it notified, will be updated in s/w. ", vbInformation + vbOKOnly)
            Exit Sub
        End If
        ' Any license type other than "P" ends the click before any XML is produced.
        If LicenseType <> "P" Then
            MsgBox("Contact Example Softworks to subscriber e-Return Support.", vbInformation)
            Exit Sub
        End If
        ' The flag is cleared before GenerateXML runs, so that call sees it as False on this path.
        blnSaveReturn = False
        GenerateXML("") 'Generate xml file
        ' Val turns an empty Schedule AL cell into 0, so a total income of 2,600,000 with that
        ' cell blank shows the warning; 2,500,000 exactly does not, since the test is strictly
        ' greater.
        If Val(sprSchAL_Sheet1.Cells(14, 5).Value) = 0 And Val(txtBalanceTotalIncome.Text) > 2500000 Then
            MessageBox.Show("Total Income is greater than 25 Lakhs,but Schedule AL is not filled.")
        End If

        ' Validation runs after the warning whether or not it was shown, because the message does
        ' not exit the routine.
        CheckXMLFileForValidation(1)
L0:
        Exit Sub
' Any runtime error is logged under this form and routine name, reported, and then control resumes
' at L0 to leave quietly.
L1:
        Call LogError("frmITR4 - " & "PicGenerateXML_Click")
        Call ReportErrors()
        Resume L0

    End Sub
#End Region

#Region "PRINT"
    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        '******************************************************
        'Description       : This procedure is used for Preview Return 
        '******************************************************

        On Error GoTo L1
        ' The checkbox picks the Crystal Reports path; when it is unchecked, PopulateWordPrint
        ' builds the output instead.
        If chkOldStyle.Checked = True Then
            ' Removing this assessee's rows for the year first means the Save routines below start
            ' from an empty set, so repeated previews do not stack duplicate rows.
            strsql = "Delete From IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            RunSql(strsql)

            ' Each Save routine traps its own errors with a message box and returns, so a failure
            ' in one does not stop the later ones or the preview.
            SaveTablePrintIT()
            SaveTablePrintTDS1()
            SaveTablePrintTDS2()
            SaveTablePrintTCS()
            SaveTablePrintBankAccount()
            Me.Cursor = Cursors.WaitCursor
            ' A new ReportClass is created on every preview, so values set on a previous report do
            ' not carry over.
            ReportToPreview = Nothing
            ReportToPreview = New CrystalDecisions.CrystalReports.Engine.ReportClass
            ReportToPreview.FileName = Application.StartupPath & "\Report\ITR4-15.rpt"

            ' Without the report file the user only sees a message and no viewer is opened.
            If File.Exists(Application.StartupPath & "\Report\ITR4-15.rpt") = True Then
                ReportToPreview.Load(Application.StartupPath & "\Report\ITR4-15.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
                ' The page routines and PreviewSubreport all act on the shared ReportToPreview, so
                ' they must run after Load and before the viewer receives it.
                PreviewPage1()
                PreviewPage2()
                PreviewPage3()
                PreviewPage4()
                PreviewPage5()
                PreviewPage6()
                PreviewPage7()
                PreviewSubreport()
                PreviewPage8()
                PreviewPage9()
                PreviewPage10()
                PreviewPage11()
                PreviewPage12()
                PreviewPage13()
                PreviewPage14()
                PreviewPage15()
                PreviewPage16()
                PreviewPage17()
                PreviewPage18()
                PreviewPage19()
                PreviewPage20()
                PreviewPage21()
                ' The viewer is given the report only after every page and subreport has been
                ' filled.
                frmReportViewerSrc.CrystalReportViewer1.ReportSource = ReportToPreview

                frmReportViewerSrc.Show()
            Else
                MessageBox.Show("File Not Exit.")
            End If
        Else
            PopulateWordPrint()
        End If
        ' The cursor set to WaitCursor above is reset here on both the Crystal and Word paths.
        Me.Cursor = Cursors.Default
L0:
        Exit Sub
L1:
        Call LogError("frmITR4 - " & "PicPreview_Click")
        Call ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Binds the five subreports to the rows the Save routines wrote, one query per Description
    ''' value: IT, TDS1, TDS2, TCS and BankAccount. It must run after those routines and after the
    ''' report is loaded; if a Description has no rows, its subreport gets an empty table.
    ''' </summary>
    Private Sub PreviewSubreport()

        Dim dtTablePrint As New DataTable

        strsql = "SELECT  * from IT_TablePrint Where AssesseeNo = " & _
         intAssesseeNo.ToString & " And AY  ='" & strAY.ToString & "'   AND Description='IT'"
        dtTablePrint = GetTable(strsql)
        ' Subreports(name) and OpenSubreport(name) both return the named subreport's document, so
        ' either form can take a data source.
        ReportToPreview.Subreports("it").SetDataSource(dtTablePrint)


        Dim dtTablePrint1 As New DataTable

        strsql = "SELECT  * from IT_TablePrint as TablePrint1  Where AssesseeNo = " & _
         intAssesseeNo.ToString & " And AY  ='" & strAY.ToString & "'  AND Description='TDS1'"
        dtTablePrint1 = GetTable(strsql)
        ReportToPreview.OpenSubreport("tds1").SetDataSource(dtTablePrint1)

        Dim dtTablePrint2 As New DataTable

        strsql = "SELECT  * from IT_TablePrint as TablePrint1  Where AssesseeNo = " & _
         intAssesseeNo.ToString & " And AY  ='" & strAY.ToString & "'  AND Description='TDS2'"
        dtTablePrint2 = GetTable(strsql)
        ReportToPreview.OpenSubreport("tds2").SetDataSource(dtTablePrint2)


        Dim dtTablePrintTCS As New DataTable

        strsql = "SELECT  * from IT_TablePrint Where AssesseeNo = " & _
         intAssesseeNo.ToString & " And AY  ='" & strAY.ToString & "'   AND Description='TCS'"
        dtTablePrintTCS = GetTable(strsql)
        ReportToPreview.Subreports("tcs").SetDataSource(dtTablePrintTCS)


        Dim dtTablePrintBankAccount As New DataTable

        strsql = "SELECT  * from IT_TablePrint as TablePrint1  Where AssesseeNo = " & _
         intAssesseeNo.ToString & " And AY  ='" & strAY.ToString & "'  AND Description='BankAccount'"
        dtTablePrintBankAccount = GetTable(strsql)
        ReportToPreview.OpenSubreport("bankaccount").SetDataSource(dtTablePrintBankAccount)
    End Sub

    ''' <summary>
    ''' Copies every filled row of the TCS grid into IT_TablePrint under Description "TCS", then
    ''' hands the table and its query to UpdateDataSet.
    ''' </summary>
    Private Sub SaveTablePrintTCS()
        '*******************************************************
        'Description: This procedure is save Data for Part TCS
        '******************************************************


        On Error GoTo L1
        Dim dtTablePrint As New DataTable

        ' The query fetches only this assessee, year and Description, so the rows added below go
        ' into a table with the matching schema.
        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & _
                " And AY ='" & strAY.ToString & "' and Description='TCS'"

        dtTablePrint = GetTable(strsql)
        '************************************************************************************
        'Write Tax collected
        '************************************************************************************
        Dim row As DataRow
        Dim IntRowNum As Integer
        Dim lngAmount As Long
        ' The loop covers rows 0 to NonEmptyRowCount minus 1; an empty grid adds no rows.
        For IntRowNum = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            lngAmount = Val(sprTCS_Sheet1.Cells(IntRowNum, 0).Value)

            row = dtTablePrint.NewRow

            row.Item("AssesseeNo") = intAssesseeNo.ToString
            row.Item("AY") = strAY.ToString
            '-------------------------
            row.Item("Description") = "TCS"
            ' Columns 0 to 2 are copied as display text, while columns 3 to 6 pass through Val
            ' into numbers. Val reads up to the first non-numeric character, so "1,200" becomes 1,
            ' and text with no leading number becomes 0.
            row.Item("Col1") = sprTCS_Sheet1.Cells(IntRowNum, 0).Text
            row.Item("Col2") = sprTCS_Sheet1.Cells(IntRowNum, 1).Text
            row.Item("Col3") = sprTCS_Sheet1.Cells(IntRowNum, 2).Text
            row.Item("Col4") = Val(sprTCS_Sheet1.Cells(IntRowNum, 3).Value)
            row.Item("Col5") = Val(sprTCS_Sheet1.Cells(IntRowNum, 4).Value)
            row.Item("Col6") = Val(sprTCS_Sheet1.Cells(IntRowNum, 5).Value)
            row.Item("Col7") = Val(sprTCS_Sheet1.Cells(IntRowNum, 6).Value)
            dtTablePrint.Rows.Add(row)
        Next


        UpdateDataSet(strsql, dtTablePrint)

L0:
        Exit Sub
' Errors are shown with their description, and the routine returns without calling UpdateDataSet.
L1:
        MsgBox("Error at frmITR4 : SaveTablePrintTCS " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub

    ''' <summary>
    ''' Writes the refund account from the text boxes as the first BankAccount row, then one row per
    ''' filled row of the bank schedule grid.
    ''' </summary>
    Private Sub SaveTablePrintBankAccount()
        '*******************************************************
        'Description: This procedure is save Data for Part IFSC Account Number for Refund
        '******************************************************


        On Error GoTo L1
        Dim dtTablePrint As New DataTable

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & _
                " And AY ='" & strAY.ToString & "' and Description='BankAccount'"

        dtTablePrint = GetTable(strsql)
        Dim row As DataRow = dtTablePrint.NewRow

        row.Item("AssesseeNo") = intAssesseeNo.ToString
        row.Item("AY") = strAY.ToString
        '-------------------------
        row.Item("Description") = "BankAccount"
        row.Item("Col1") = txtIFSC.Text
        row.Item("Col2") = txtBankName.Text
        row.Item("Col3") = txtBankAcNumber.Text
        row.Item("Col4") = cboAccType.Text
        ' Only the text-box row sets Col5; the grid rows below leave it unset, which separates the
        ' refund account from the others in the stored rows.
        row.Item("Col5") = "ü"
        dtTablePrint.Rows.Add(row)


        Dim IntRowNum As Integer
        Dim lngAmount As Long
        ' Grid rows reuse the same row variable after the first row has been added, so each NewRow
        ' is a separate record.
        For IntRowNum = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            lngAmount = Val(sprSchBA_Sheet1.Cells(IntRowNum, 0).Value)

            row = dtTablePrint.NewRow

            row.Item("AssesseeNo") = intAssesseeNo.ToString
            row.Item("AY") = strAY.ToString
            '-------------------------
            row.Item("Description") = "BankAccount"
            row.Item("Col1") = sprSchBA_Sheet1.Cells(IntRowNum, 0).Text
            row.Item("Col2") = sprSchBA_Sheet1.Cells(IntRowNum, 1).Text
            row.Item("Col3") = sprSchBA_Sheet1.Cells(IntRowNum, 2).Text
            ' All four bank schedule columns are stored as text, with no Val conversion.
            row.Item("Col4") = sprSchBA_Sheet1.Cells(IntRowNum, 3).Text
            dtTablePrint.Rows.Add(row)
        Next


        UpdateDataSet(strsql, dtTablePrint)

L0:
        Exit Sub
L1:
        MsgBox("Error at frmITR4 : SaveTablePrintBankAccount " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub
    ''' <summary>
    ''' Copies the advance and self-assessment tax grid into IT_TablePrint under Description "IT"
    ''' for the tax-paid part of the return.
    ''' </summary>
    Private Sub SaveTablePrintIT()
        '*******************************************************
        'Description: This procedure is save Data for Part B-TI of Pg-1
        '******************************************************


        On Error GoTo L1
        Dim dtTablePrint As New DataTable

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & _
                " And AY ='" & strAY.ToString & "' and Description='IT'"

        dtTablePrint = GetTable(strsql)
        '************************************************************************************
        'Write Tax paid and deducted
        '************************************************************************************
        Dim row As DataRow
        Dim IntRowNum As Integer
        Dim lngAmount As Long
        For IntRowNum = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            lngAmount = Val(sprAdvanceTax_Sheet1.Cells(IntRowNum, 0).Value)

            row = dtTablePrint.NewRow

            row.Item("AssesseeNo") = intAssesseeNo.ToString
            row.Item("AY") = strAY.ToString
            '-------------------------
            row.Item("Description") = "IT"
            ' Grid column 0 is not stored here; columns 1 to 3 go in as text and column 4 as a
            ' number through Val.
            row.Item("Col1") = sprAdvanceTax_Sheet1.Cells(IntRowNum, 1).Text
            row.Item("Col2") = sprAdvanceTax_Sheet1.Cells(IntRowNum, 2).Text
            row.Item("Col3") = sprAdvanceTax_Sheet1.Cells(IntRowNum, 3).Text
            row.Item("Col4") = Val(sprAdvanceTax_Sheet1.Cells(IntRowNum, 4).Value)
            dtTablePrint.Rows.Add(row)
        Next


        UpdateDataSet(strsql, dtTablePrint)

L0:
        Exit Sub
L1:
        MsgBox("Error at frmITR4 : SaveTablePrintIT " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub

    ''' <summary>
    ''' Copies the TDS grid read by sprTDS16 into rows tagged "TDS1", which PreviewSubreport binds
    ''' to the tds1 subreport.
    ''' </summary>
    Private Sub SaveTablePrintTDS1()
        '*******************************************************
        'Description: This procedure is save Data for Part TDS/TCS of Pg-1
        '******************************************************


        On Error GoTo L1
        Dim dtTablePrint As New DataTable

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & _
                " And AY ='" & strAY.ToString & "' and Description='TDS1'"

        dtTablePrint = GetTable(strsql)

        '************************************************************************************
        'Write Tax paid and deducted
        '************************************************************************************
        Dim row As DataRow
        Dim IntRowNum As Integer
        Dim lngAmount As Long
        For IntRowNum = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            lngAmount = Val(sprTDS16_Sheet1.Cells(IntRowNum, 0).Value)

            row = dtTablePrint.NewRow

            row.Item("AssesseeNo") = intAssesseeNo.ToString
            row.Item("AY") = strAY.ToString
            '-------------------------
            row.Item("Description") = "TDS1"
            ' Columns 0 and 1 are kept as text and columns 2 and 3 as numbers, e.g. a blank amount
            ' cell is stored as 0.
            row.Item("Col1") = sprTDS16_Sheet1.Cells(IntRowNum, 0).Text
            row.Item("Col2") = sprTDS16_Sheet1.Cells(IntRowNum, 1).Text
            row.Item("Col3") = Val(sprTDS16_Sheet1.Cells(IntRowNum, 2).Value)
            row.Item("Col4") = Val(sprTDS16_Sheet1.Cells(IntRowNum, 3).Value)
            dtTablePrint.Rows.Add(row)
        Next


        UpdateDataSet(strsql, dtTablePrint)

L0:
        Exit Sub
L1:
        MsgBox("Error at frmITR4 : SaveTablePrintTDS1 " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub
    ''' <summary>
    ''' Copies the sprTDS16A grid into rows tagged "TDS2" for the tds2 subreport, using nine
    ''' columns.
    ''' </summary>
    Private Sub SaveTablePrintTDS2()
        '*******************************************************
        'Description: This procedure is save Data for Part TDS2 of Pg-2
        '******************************************************


        On Error GoTo L1
        Dim dtTablePrint As New DataTable

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & _
                " And AY ='" & strAY.ToString & "' and Description='TDS2'"

        dtTablePrint = GetTable(strsql)
        '************************************************************************************
        'Write Tax paid and deducted
        '************************************************************************************
        Dim row As DataRow
        Dim IntRowNum As Integer
        Dim lngAmount As Long
        For IntRowNum = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            lngAmount = Val(sprTDS16A_Sheet1.Cells(IntRowNum, 0).Value)

            row = dtTablePrint.NewRow

            row.Item("AssesseeNo") = intAssesseeNo.ToString
            row.Item("AY") = strAY.ToString
            '-------------------------
            row.Item("Description") = "TDS2"
            ' Grid columns 0 to 3 go to Col1 to Col4 as text, and columns 4 to 8 go to Col5 to
            ' Col9 through Val, so the column index is always one less than the Col number.
            row.Item("Col1") = sprTDS16A_Sheet1.Cells(IntRowNum, 0).Text
            row.Item("Col2") = sprTDS16A_Sheet1.Cells(IntRowNum, 1).Text
            row.Item("Col3") = sprTDS16A_Sheet1.Cells(IntRowNum, 2).Text
            row.Item("Col4") = sprTDS16A_Sheet1.Cells(IntRowNum, 3).Text
            row.Item("Col5") = Val(sprTDS16A_Sheet1.Cells(IntRowNum, 4).Value)
            row.Item("Col6") = Val(sprTDS16A_Sheet1.Cells(IntRowNum, 5).Value)
            row.Item("Col7") = Val(sprTDS16A_Sheet1.Cells(IntRowNum, 6).Value)
            row.Item("Col8") = Val(sprTDS16A_Sheet1.Cells(IntRowNum, 7).Value)
            row.Item("Col9") = Val(sprTDS16A_Sheet1.Cells(IntRowNum, 8).Value)
            dtTablePrint.Rows.Add(row)
        Next


        ' As in the other Save routines, the same select string is passed along with the table so
        ' UpdateDataSet works against the matching rows.
        UpdateDataSet(strsql, dtTablePrint)

L0:
        Exit Sub
L1:
        MsgBox("Error at frmITR4 : SaveTablePrintTDS2 " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub
#End Region

End Class
