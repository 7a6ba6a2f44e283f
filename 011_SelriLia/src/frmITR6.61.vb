' Fills an ITR-6 form and stages its schedules for printing. Changing the filing type picks a
' saved file path for that type, and either loads it or asks the user whether to keep or clear the
' current entries. The SaveTablePrint routines turn grid rows and text boxes into IT_TablePrint
' rows, each tagged by assessee number, assessment year and a Description value. PreviewSubReport
' reads those same Description groups back and binds each one to a subreport, so the preview shows
' whatever the save routines last stored. Every routine reuses the shared strsql variable and
' overwrites it in turn.
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-type saved-data file paths, rebuilt each time the filing type changes and read only by
    ''' that handler.
    ''' </summary>
    Dim streReturnFile As String
    Dim streReturnFileRevised As String
    Dim streReturnFileIntimation As String
    Dim streReturnFileDefective As String
    ''' <summary>
    ''' Copied into the receipt number and return date boxes whenever a non-original filing type is
    ''' chosen.
    ''' </summary>
    Dim strAckNo, strAckDate As String

	Private Sub cboFormType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFormType.SelectedIndexChanged

		' The type suffix is appended with no separator and no extension. For example, assessee 5
		' and year value AY give "...\ITR\ITR-6 5 AY", and the revised path is "...\ITR\ITR-6 5
		' AYR".
		streReturnFile = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY
		streReturnFileRevised = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "R"
		streReturnFileIntimation = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "I"
		streReturnFileDefective = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "D"

			If cboFormType.Text = "Revised" Then
				' Dir returns an empty string when no file matches, so saved data is imported only
				' if the file for this type exists.
				If Dir(streReturnFileRevised) <> "" Then
					ImportFromXML(streReturnFileRevised)
					lblFillFrom.Text = "Filled from Saved Data"
					lblFillFrom.ForeColor = Color.Red
                Else
                    ' With no saved file for this type, No wipes the form. Yes keeps the values
                    ' already on screen and labels them as the original data.
                    If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.No Then
                        ClearForm()
                    Else
                        lblFillFrom.Text = "Filled from Original Data"
                        lblFillFrom.ForeColor = Color.Blue
                    End If
                End If

				' Set after either branch. Revised forces code 17 and Defective forces 18, while
				' the Intimation and Original branches leave the return code unchanged.
				cboReturnCode.Text = "17"
				txtReceiptNo.Text = strAckNo
				mskRetDate.Text = strAckDate

			ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
				txtAssesseeName.Focus()
                If Dir(streReturnFileIntimation) <> "" Then
                    ImportFromXML(streReturnFileIntimation)
                    lblFillFrom.Text = "Filled from Saved Data"
                    lblFillFrom.ForeColor = Color.Blue
                Else
                    If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.No Then
                        ClearForm()
                    Else
                        lblFillFrom.Text = "Filled from Original Data"
                        lblFillFrom.ForeColor = Color.Blue
                    End If
                End If
				txtReceiptNo.Text = strAckNo
				mskRetDate.Text = strAckDate

			ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
				If Dir(streReturnFileDefective) <> "" Then
					ImportFromXML(streReturnFileDefective)
					lblFillFrom.Text = "Filled from Saved Data"
					lblFillFrom.ForeColor = Color.Red
                Else
                    If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.No Then
                        ClearForm()
                    Else
                        lblFillFrom.Text = "Filled from Original Data"
                        lblFillFrom.ForeColor = Color.Blue
                    End If
                End If

				cboReturnCode.Text = "18"
				txtReceiptNo.Text = strAckNo
				mskRetDate.Text = strAckDate
			Else  'Original
				If Dir(streReturnFile) <> "" Then
					ImportFromXML(streReturnFile)
					lblFillFrom.Text = "Filled from Saved Data"
					lblFillFrom.ForeColor = Color.Red
				Else
					cboReturnType.SelectedIndex = 0
					lblFillFrom.Text = "Filled from Computation"
					lblFillFrom.ForeColor = Color.Blue
				End If
			End If

	End Sub

    Private Sub sprBusiness_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBusiness.MouseDown
        ' Marks this grid as the active spread so shared code that acts on activeSpread targets
        ' it.
        activeSpread = sprBusiness
    End Sub

    Private Sub SaveTablePrintTCS()
        ' Any error shows a message and resumes at PROC_EXIT. A failure inside the loop skips
        ' UpdateDataSet, so none of the built rows are stored.
        On Error GoTo PROC_ERR
        Dim clsTable As DataTable = New DataTable
        Dim clsRow As DataRow
        Dim i As Integer
        Dim intRowID As Long

        ' The same query string is later passed to UpdateDataSet together with the table GetTable
        ' returned for it.
        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "' and Description='TCS'"

        clsTable = GetTable(strsql)

        ' Reads rows 0 to NonEmptyRowCount - 1. For example, a count of 3 reads rows 0, 1 and 2,
        ' and a count of 0 adds no rows.
        For i = 0 To sprTCS.Sheets(0).NonEmptyRowCount - 1
            intRowID = Val(sprTCS.Sheets(0).Cells(i, 0).Value)
            clsRow = clsTable.NewRow
            clsRow("AssesseeNo") = intAssesseeNo.ToString
            clsRow("AY") = strAY.ToString
            clsRow("Description") = "TCS"
            ' The first three columns are stored as text and the last four through Val, which
            ' turns blank or non-numeric cells into 0.
            clsRow("Col1") = sprTCS.Sheets(0).Cells(i, 0).Text
            clsRow("Col2") = sprTCS.Sheets(0).Cells(i, 1).Text
            clsRow("Col3") = sprTCS.Sheets(0).Cells(i, 2).Text
            clsRow("Col4") = Val(sprTCS.Sheets(0).Cells(i, 3).Value)
            clsRow("Col5") = Val(sprTCS.Sheets(0).Cells(i, 4).Value)
            clsRow("Col6") = Val(sprTCS.Sheets(0).Cells(i, 5).Value)
            clsRow("Col7") = Val(sprTCS.Sheets(0).Cells(i, 6).Value)
            clsTable.Rows.Add(clsRow)
        Next
        UpdateDataSet(strsql, clsTable)
PROC_EXIT:
        Exit Sub
PROC_ERR:
        MsgBox("Error at frmITR6 : SaveTablePrintTCS " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume PROC_EXIT
    End Sub

	Private Sub SaveTablePrintBankAccount()
		On Error GoTo PROC_ERR
		Dim clsTable As DataTable = New DataTable
		Dim clsRow As DataRow
		Dim i As Integer
		Dim intRowID As Long

		strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "' and Description='" & "BankAccount" & "'"

		clsTable = GetTable(strsql)

		' The form's own bank account from the text boxes becomes the first row. Each schedule
		' grid row is then appended after it.
		clsRow = clsTable.NewRow
		clsRow("AssesseeNo") = intAssesseeNo.ToString
		clsRow("AY") = strAY.ToString
		clsRow("Description") = "BankAccount"
		clsRow("Col1") = txtIFSC.Text
		clsRow("Col2") = txtBankName.Text
		clsRow("Col3") = txtBankAcNumber.Text
		clsRow("Col4") = cboAccType.Text
		' Col5 is filled only on this row. The schedule rows below leave it unset, which tells the
		' two kinds of row apart.
		clsRow("Col5") = "ü"
		clsTable.Rows.Add(clsRow)

		' Schedule rows copy four grid columns as text, with no Val conversion.
		For i = 0 To sprSchBA.Sheets(0).NonEmptyRowCount - 1
			intRowID = Val(sprSchBA.Sheets(0).Cells(i, 0).Value)
			clsRow = clsTable.NewRow
			clsRow("AssesseeNo") = intAssesseeNo.ToString
			clsRow("AY") = strAY.ToString
			clsRow("Description") = "BankAccount"
			clsRow("Col1") = sprSchBA.Sheets(0).Cells(i, 0).Text
			clsRow("Col2") = sprSchBA.Sheets(0).Cells(i, 1).Text
			clsRow("Col3") = sprSchBA.Sheets(0).Cells(i, 2).Text
			clsRow("Col4") = sprSchBA.Sheets(0).Cells(i, 3).Text
			clsTable.Rows.Add(clsRow)
		Next
		UpdateDataSet(strsql, clsTable)
PROC_EXIT:
		Exit Sub
PROC_ERR:
		MsgBox("Error at frmITR6 : SaveTablePrintBankAccount " & vbCrLf & Err.Description, MsgBoxStyle.Information)
		Resume PROC_EXIT
	End Sub

    Private Sub SaveTablePrintIT()
        On Error GoTo PROC_ERR
        Dim clsTable As DataTable = New DataTable
        Dim clsRow As DataRow
        Dim i As Integer
        Dim intRowID As Long

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "' and Description='IT'"

        clsTable = GetTable(strsql)

        ' Unlike the other grids, copying starts at column 1, so Col1 holds grid column 1 and grid
        ' column 0 is not stored.
        For i = 0 To sprAdvanceTax.Sheets(0).NonEmptyRowCount - 1
            intRowID = Val(sprAdvanceTax.Sheets(0).Cells(i, 0).Value)
            clsRow = clsTable.NewRow
            clsRow("AssesseeNo") = intAssesseeNo.ToString
            clsRow("AY") = strAY.ToString
            clsRow("Description") = "IT"
            clsRow("Col1") = sprAdvanceTax.Sheets(0).Cells(i, 1).Text
            clsRow("Col2") = sprAdvanceTax.Sheets(0).Cells(i, 2).Text
            clsRow("Col3") = sprAdvanceTax.Sheets(0).Cells(i, 3).Text
            clsRow("Col4") = Val(sprAdvanceTax.Sheets(0).Cells(i, 4).Value)
            clsTable.Rows.Add(clsRow)
        Next
        UpdateDataSet(strsql, clsTable)
PROC_EXIT:
        Exit Sub
PROC_ERR:
        MsgBox("Error at frmITR6 : SaveTablePrintIT " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume PROC_EXIT
    End Sub

    Private Sub SaveTablePrintTDS2()
        On Error GoTo PROC_ERR
        Dim clsTable As DataTable = New DataTable
        Dim clsRow As DataRow
        Dim i As Integer
        Dim intRowID As Long

        strsql = "Select * From IT_TablePrint Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "' and Description='TDS2'"

        clsTable = GetTable(strsql)

        ' Columns 0 to 3 are kept as text and columns 4 to 7 converted with Val, filling Col1 to
        ' Col8.
        For i = 0 To sprTDS16A.Sheets(0).NonEmptyRowCount - 1
            intRowID = Val(sprTDS16A.Sheets(0).Cells(i, 0).Value)
            clsRow = clsTable.NewRow
            clsRow("AssesseeNo") = intAssesseeNo.ToString
            clsRow("AY") = strAY.ToString
            clsRow("Description") = "TDS2"
            clsRow("Col1") = sprTDS16A.Sheets(0).Cells(i, 0).Text
            clsRow("Col2") = sprTDS16A.Sheets(0).Cells(i, 1).Text
            clsRow("Col3") = sprTDS16A.Sheets(0).Cells(i, 2).Text
            clsRow("Col4") = sprTDS16A.Sheets(0).Cells(i, 3).Text
            clsRow("Col5") = Val(sprTDS16A.Sheets(0).Cells(i, 4).Value)
            clsRow("Col6") = Val(sprTDS16A.Sheets(0).Cells(i, 5).Value)
            clsRow("Col7") = Val(sprTDS16A.Sheets(0).Cells(i, 6).Value)
            clsRow("Col8") = Val(sprTDS16A.Sheets(0).Cells(i, 7).Value)
            clsTable.Rows.Add(clsRow)
        Next
        UpdateDataSet(strsql, clsTable)
PROC_EXIT:
        Exit Sub
PROC_ERR:
        MsgBox("Error at frmITR6 : SaveTablePrintTDS2 " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Each subreport receives only the IT_TablePrint rows whose Description matches its name.
    ''' ReportToPreview must be a ReportDocument containing subreports named IT, TDS2, TCS and
    ''' BankAccount. There is no error handler, so a failed cast or a missing subreport name is
    ''' raised to the caller.
    ''' </summary>
    Private Sub PreviewSubReport()

        Dim tblTP As DataTable = New DataTable
        strsql = "SELECT  * from IT_TablePrint Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & strAY.ToString & "'   AND Description='IT'"
        tblTP = GetTable(strsql)
        CType(ReportToPreview, ReportDocument).Subreports("IT").SetDataSource(tblTP)

        Dim tblTDS2 As DataTable = New DataTable
        ' The TablePrint1 alias does not change which rows are returned; the filter is the same as
        ' in the other queries.
        strsql = "SELECT  * from IT_TablePrint as TablePrint1  Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & strAY.ToString & "'  AND Description='TDS2'"
        tblTDS2 = GetTable(strsql)
        ' OpenSubreport and the Subreports collection both look the subreport up by name, so
        ' either form binds the same way.
        CType(ReportToPreview, ReportDocument).OpenSubreport("TDS2").SetDataSource(tblTDS2)

        Dim tblTCS As DataTable = New DataTable
        strsql = "SELECT  * from IT_TablePrint Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & strAY.ToString & "'   AND Description='TCS'"
        tblTCS = GetTable(strsql)
        CType(ReportToPreview, ReportDocument).Subreports("TCS").SetDataSource(tblTCS)

		Dim tblBankAcc As DataTable = New DataTable
		' The bank rows come back in whatever order the database returns them, since the query has
		' no ORDER BY.
		strsql = "SELECT  * from IT_TablePrint as TablePrint1  Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & strAY.ToString & "'  AND Description='BankAccount'"
		tblBankAcc = GetTable(strsql)
		CType(ReportToPreview, ReportDocument).OpenSubreport("BankAccount").SetDataSource(tblBankAcc)

	End Sub


End Class
