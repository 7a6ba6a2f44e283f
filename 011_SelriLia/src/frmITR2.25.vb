' Builds the old-style ITR-2 preview for the assessee and assessment year held in the shared
' intAssesseeNo and strAY. From 2016-17 on, or when the old-style box is unchecked, it hands off
' to WordPrint. Otherwise it clears that assessee's IT_TablePrint rows and refills them from the
' advance-tax, two TDS and bank-account grids and the bank fields. It then loads a Crystal report
' file, runs the twelve page routines and shows the result in the viewer form. The save routines
' share the strsql field and must run after the delete, or older rows stay beside the new ones.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Sub PicPreview_Click(sender As Object, e As EventArgs) Handles PicPreview.Click
        On Error GoTo ERR1

        ' This is a string comparison, not a numeric one. "2015-16" sorts before "2016-17" and
        ' goes on to the old-style check, while "2017-18" takes the Word path.
        If strAY >= "2016-17" Then
            WordPrint()
            Exit Sub
        End If

        If chkOldStyle.Checked = False Then
            WordPrint()
            Exit Sub
        ElseIf chkOldStyle.Checked = True Then
            ' Removes the rows for every Description of this assessee and year at once, so the
            ' four save routines below only add rows and a repeated preview does not duplicate
            ' them. Quotes in the year are doubled to keep the SQL literal intact.
            strsql = "Delete From IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString.Replace("'", "''") & "'"
            Call RunSql(strsql)

            ' The tables are refilled before the report is loaded and the page routines run.
            SaveTablePrintIT()
            SaveTablePrintTDS1()
            SaveTablePrintTDS2()

            SaveTablePrintBankAccount()
        End If

        Cursor = Cursors.WaitCursor
        ' A fresh ReportClass is created on each preview instead of reusing the one loaded
        ' earlier.
        ReportToPreview = Nothing
        ReportToPreview = New ReportClass

        ' Without the report file nothing is previewed and the user only sees a message, but the
        ' table rows written above remain.
        If (System.IO.File.Exists(Application.StartupPath & "\Report\ITR2-15.rpt")) Then
            ReportToPreview.FileName = (Application.StartupPath & "\Report\ITR2-15.rpt")
            Call ReportToPreview.Load(Application.StartupPath & "\Report\ITR2-15.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
            ' The twelve page routines run against the loaded report before it is attached to the
            ' viewer.
            PreviewPage1()
            PreviewPage2()
            PreviewPage3()
            PreviewPage4()
            PreviewPage5()
            PreviewPage6()
            PreviewPage7()
            PreviewPage8()
            PreviewPage9()
            PreviewPage10()
            PreviewPage11()
            PreviewPage12()
            frmReportViewerSrc.CrystalReportViewer1.ReportSource = ReportToPreview
            frmReportViewerSrc.Show()
        Else
            MessageBox.Show("File Not Exit.")
        End If
        Cursor = Cursors.Default
EXIT1:
        Exit Sub
ERR1:
        ' Any error is logged under this routine's name and reported, then control resumes at the
        ' exit label and skips the remaining steps.
        Call ClsError.LogError("frmITR2 - PicPreview_Click")
        ClsError.ReportErrors()
        Resume EXIT1
    End Sub

#Region "Save Html Table"

    ''' <summary>
    ''' Stores bank details under Description 'BankAccount'. The first row comes from the text boxes
    ''' and combo, with a fixed marker in Col5. Then each sprSchBA grid row adds a row with its four
    ''' cells as text in Col1–Col4.
    ''' </summary>
    Private Sub SaveTablePrintBankAccount()
        On Error GoTo ERR1

        Dim rsItr2 As New DataTable

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString.Replace("'", "''") & "' and Description='BankAccount'"
        ' The select mainly supplies the column layout for NewRow. After the delete in
        ' PicPreview_Click it should return no rows for this key.
        rsItr2 = GetTable(strsql)

        Dim objRow As DataRow

        objRow = rsItr2.NewRow
        objRow("AssesseeNo") = intAssesseeNo.ToString
        objRow("AY") = strAY.ToString
        objRow("Description") = "BankAccount"
        objRow("Col1") = txtIFSC.Text
        objRow("Col2") = txtBankName.Text
        objRow("Col3") = txtBankAcNumber.Text
        objRow("Col4") = cboAccType.Text
        objRow("Col5") = "ü"
        rsItr2.Rows.Add(objRow)

        Dim intCtr As Integer
        Dim intItemCode As Long

        ' When NonEmptyRowCount is zero the upper bound is -1, so the loop adds no rows.
        For intCtr = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            intItemCode = Val(sprSchBA_Sheet1.Cells(intCtr, 0).Value)
            objRow = rsItr2.NewRow
            objRow("AssesseeNo") = intAssesseeNo.ToString
            objRow("AY") = strAY.ToString
            objRow("Description") = "BankAccount"
            objRow("Col1") = sprSchBA_Sheet1.Cells(intCtr, 0).Text
            objRow("Col2") = sprSchBA_Sheet1.Cells(intCtr, 1).Text
            objRow("Col3") = sprSchBA_Sheet1.Cells(intCtr, 2).Text
            objRow("Col4") = sprSchBA_Sheet1.Cells(intCtr, 3).Text
            rsItr2.Rows.Add(objRow)
        Next

        ' The table is passed with the same select text that loaded it.
        UpdateDataSet(strsql, rsItr2)
EXIT1:
        Exit Sub
ERR1:
        MsgBox("Error at frmITR2 : SaveTablePrintBankAccount " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume EXIT1
    End Sub

    ''' <summary>
    ''' Copies the advance-tax grid under Description 'IT' and skips column 0. Cells 1–3 are stored
    ''' as text, and cell 4 is stored as a number through Val.
    ''' </summary>
    Private Sub SaveTablePrintIT()

        On Error GoTo ERR1

        Dim rsItr2 As New DataTable

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString.Replace("'", "''") & "' and Description='IT'"
        rsItr2 = GetTable(strsql)

        Dim objRow As DataRow

        Dim intCtr As Integer
        Dim intItemCode As Long

        For intCtr = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            intItemCode = Val(sprAdvanceTax_Sheet1.Cells(intCtr, 0).Value)
            objRow = rsItr2.NewRow
            objRow("AssesseeNo") = intAssesseeNo.ToString
            objRow("AY") = strAY.ToString
            objRow("Description") = "IT"
            objRow("Col1") = sprAdvanceTax_Sheet1.Cells(intCtr, 1).Text
            objRow("Col2") = sprAdvanceTax_Sheet1.Cells(intCtr, 2).Text
            objRow("Col3") = sprAdvanceTax_Sheet1.Cells(intCtr, 3).Text
            ' Val reads only the leading digits, so "12,500" becomes 12, and a blank or text cell
            ' gives 0.
            objRow("Col4") = Val(sprAdvanceTax_Sheet1.Cells(intCtr, 4).Value)
            rsItr2.Rows.Add(objRow)
        Next

        UpdateDataSet(strsql, rsItr2)
EXIT1:
        Exit Sub
ERR1:
        MsgBox("Error at frmITR2 : SaveTablePrintIT " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume EXIT1
    End Sub
    ''' <summary>
    ''' Same pattern for sprTDS16 under 'TDS1'. Columns 0 and 1 are stored as text, and columns 2
    ''' and 3 go through Val into Col3 and Col4.
    ''' </summary>
    Private Sub SaveTablePrintTDS1()

        On Error GoTo ERR1

        Dim rs As New DataSet
        Dim rsItr2 As New DataTable

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString.Replace("'", "''") & "' and Description='TDS1'"
        rsItr2 = GetTable(strsql)

        Dim objRow As DataRow

        Dim intCtr As Integer
        Dim intItemCode As Long

        For intCtr = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            intItemCode = Val(sprTDS16_Sheet1.Cells(intCtr, 0).Value)
            objRow = rsItr2.NewRow
            objRow("AssesseeNo") = intAssesseeNo.ToString
            objRow("AY") = strAY.ToString
            objRow("Description") = "TDS1"
            objRow("Col1") = sprTDS16_Sheet1.Cells(intCtr, 0).Text
            objRow("Col2") = sprTDS16_Sheet1.Cells(intCtr, 1).Text
            objRow("Col3") = Val(sprTDS16_Sheet1.Cells(intCtr, 2).Value)
            objRow("Col4") = Val(sprTDS16_Sheet1.Cells(intCtr, 3).Value)
            rsItr2.Rows.Add(objRow)
        Next

        UpdateDataSet(strsql, rsItr2)
EXIT1:
        Exit Sub
ERR1:
        MsgBox("Error at frmITR2 : SaveTablePrintTDS1 " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume EXIT1
    End Sub
    ''' <summary>
    ''' Same pattern for sprTDS16A under 'TDS2'. The first four cells go in as text to Col1–Col4,
    ''' and the next five go through Val into Col5–Col9.
    ''' </summary>
    Private Sub SaveTablePrintTDS2()

        On Error GoTo ERR1

        Dim rs As New DataSet
        Dim rsItr2 As New DataTable

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString.Replace("'", "''") & "' and Description='TDS2'"
        rsItr2 = GetTable(strsql)

        Dim objRow As DataRow

        Dim intCtr As Integer
        Dim intItemCode As Long

        For intCtr = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            intItemCode = Val(sprTDS16A_Sheet1.Cells(intCtr, 0).Value)
            objRow = rsItr2.NewRow
            objRow("AssesseeNo") = intAssesseeNo.ToString
            objRow("AY") = strAY.ToString
            objRow("Description") = "TDS2"
            objRow("Col1") = sprTDS16A_Sheet1.Cells(intCtr, 0).Text
            objRow("Col2") = sprTDS16A_Sheet1.Cells(intCtr, 1).Text
            objRow("Col3") = sprTDS16A_Sheet1.Cells(intCtr, 2).Text
            objRow("Col4") = sprTDS16A_Sheet1.Cells(intCtr, 3).Text
            objRow("Col5") = Val(sprTDS16A_Sheet1.Cells(intCtr, 4).Value)
            objRow("Col6") = Val(sprTDS16A_Sheet1.Cells(intCtr, 5).Value)
            objRow("Col7") = Val(sprTDS16A_Sheet1.Cells(intCtr, 6).Value)
            objRow("Col8") = Val(sprTDS16A_Sheet1.Cells(intCtr, 7).Value)
            objRow("Col9") = Val(sprTDS16A_Sheet1.Cells(intCtr, 8).Value)
            rsItr2.Rows.Add(objRow)
        Next

        ' Errors in these save routines are shown and then dropped at EXIT1, so PicPreview_Click
        ' still goes on to the report even if a save failed.
        UpdateDataSet(strsql, rsItr2)
EXIT1:
        Exit Sub
ERR1:
        MsgBox("Error at frmITR2 : SaveTablePrintTDS2 " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume EXIT1
    End Sub

#End Region

#Region "ITR-2 Preview"

#End Region

End Class
