' Lists, adds and bulk-imports decrypted intimation PDFs for the current assessee and assessment
' year in a Spread grid. On load, Load154Intimation scans the "e-Return Ack" subfolder of the
' shared folder for names of the form "<assessee no> <AY> <n> 154Intimation.pdf". It puts each
' matching path in column 3 with an "Open File" button in column 2, then LoadDate_Name fills the
' description and date columns 0 and 1 from File154 by matching that path. Button clicks either
' decrypt a chosen PDF into that naming scheme or open the stored path. btnSave_Click rewrites the
' assessee's File154 rows from the grid, and Button1_Click imports a whole folder by matching
' masked PANs.
Imports FarPoint.Win.Spread.CellType
Imports System.IO
Imports FarPoint.Win.Spread
Imports System.ComponentModel
Imports System.Threading

Public Class frm154files
    Private Sub frm154files_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "TaxPro IT - Intimation Files - A.Y. " & strAY & " - " & strAssesseeName & " "

        Load154Intimation()
    End Sub
    Public Sub Load154Intimation()
        ' With no shared folder or no "e-Return Ack" subfolder, the grid stays empty and
        ' LoadDate_Name is not run.
        If strSharedFolderPath <> "" AndAlso Directory.Exists(strSharedFolderPath & "\e-Return Ack") Then
            Dim FolderList() As String
            Dim File As String
            FolderList = Directory.GetFiles(strSharedFolderPath & "\e-Return Ack")
            ' shtCount is the next free grid row, so matches fill rows top-down in the order
            ' GetFiles returns them.
            Dim shtCount As Int16 = 0
            For Each oldFolder In FolderList
                File = oldFolder.Substring(oldFolder.LastIndexOf("\") + 1)
                If File.EndsWith("154Intimation.pdf") Then
                    Dim strFileName() As String
                    ' Splitting "7 X 2 154Intimation.pdf" on spaces gives
                    ' {"7","X","2","154Intimation.pdf"}, so element 0 is compared with the
                    ' assessee number and element 1 with the assessment year.
                    strFileName = File.Split(" ")
                    If strAY = strFileName(1) And intAssesseeNo = strFileName(0) Then
                        sprDoc_Sheet1.Cells(shtCount, 3).Text = strSharedFolderPath & "\e-Return Ack\" & File
                        Dim cell As New ButtonCellType
                        cell.Text = "Open File"
                        cell.TextColor = Color.BlueViolet
                        sprDoc_Sheet1.Cells(shtCount, 2).CellType = cell
                        shtCount += 1
                    End If
                End If
            Next
            ' This must run after the paths are in column 3, because it matches database rows by
            ' that text.
            LoadDate_Name()
        End If

    End Sub
    ''' <summary>
    ''' Advancing past the last cell appends a row, which is how the user makes room for another
    ''' file.
    ''' </summary>
    Private Sub sprDoc_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDoc.Advance
        If e.AdvanceNext Then
            sprDoc_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDoc_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDoc.ButtonClicked
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder where want to save all files.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            Exit Sub
        End If
        Dim ButtonText As String
        ' A row without a cell type, such as one just added by Advance, is handled as "Save File".
        If sprDoc_Sheet1.Cells(e.Row, 2).CellType Is Nothing Then
            ButtonText = "Save File"
        Else
            ButtonText = CType(sprDoc_Sheet1.Cells(e.Row, 2).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text
        End If
        If ButtonText = "Save File" Then
            Dim OpnDlg1 As New OpenFileDialog
            OpnDlg1.Filter = "All Files (*.*)|*.*"
            OpnDlg1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            OpnDlg1.Title = "Save File"
            If OpnDlg1.ShowDialog = DialogResult.OK Then
                Dim strPANDOB As String = frmAssesseeIndex.txtPANDOB.Text
                Dim strFileName As String = OpnDlg1.FileName
                ' The sequence number is the active row index plus one, so row 0 becomes "<no>
                ' <AY> 1 154Intimation.pdf", which is the pattern Load154Intimation accepts.
                Dim strNewFilePath As String = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & (sprDoc_Sheet1.ActiveRowIndex + 1).ToString & " 154Intimation.pdf")
                ' The password argument is the PAN and DOB text from the assessee index form, with
                ' double quotes removed so they cannot end the quoted argument. Shell returns
                ' without waiting for the tool to finish.
                Shell(Application.StartupPath & "\TPPDFNew.exe """ + strFileName + """ """ + strNewFilePath + """ decrypt """ + strPANDOB.Replace("""", "") & """ 10100000 """, AppWinStyle.MinimizedFocus)
                ' Pauses once for three seconds if the output is not there yet. The row is updated
                ' afterwards either way.
                If Not File.Exists(strNewFilePath) Then System.Threading.Thread.Sleep(3000)

                Dim cell As New ButtonCellType
                cell.Text = "Open File"
                sprDoc_Sheet1.Cells(e.Row, 2).CellType = cell
                sprDoc_Sheet1.Cells(e.Row, 3).Text = strNewFilePath

            End If
        Else
            ' Opens the stored path with the program Windows associates with it.
            Process.Start(sprDoc_Sheet1.Cells(e.Row, 3).Text)
        End If
    End Sub
    ''' <summary>
    ''' Switches the grid to a bound list of name and PAN for assessees whose numbers are not in the
    ''' list from clsFileList, which is inserted directly into the "not in (...)" clause.
    ''' </summary>
    Private Sub btnNotSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotSave.Click

        btnSave.Visible = False
        sprDoc_Sheet1.RowCount = 0
        sprDoc_Sheet1.Columns(3).Visible = True
        Dim ObjFileList As New clsFileList
        Dim strAssList As String = ObjFileList.GetAssesseeList
        If strAssList <> "" Then
            StrSql = "select AssesseeName,PAN from AssesseeInfo where AssesseeNo not in (" & strAssList & ")"
            Dim dt As DataTable = Connect.GetTable(StrSql)
            sprDoc_Sheet1.DataAutoCellTypes = True
            sprDoc_Sheet1.DataAutoSizeColumns = True
            If dt.Rows.Count > 0 Then
                sprDoc_Sheet1.DataSource = dt
                sprDoc_Sheet1.Columns(0).Label = "Assessee Name"
                sprDoc_Sheet1.Columns(1).Label = "PAN"
                sprDoc_Sheet1.BindDataColumn(0, "AssesseeName")
                sprDoc_Sheet1.BindDataColumn(1, "PAN")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Fills description and date only for rows whose column 3 path equals a File154 FileName.
    ''' Apostrophes are doubled for the DataTable filter, and only the first match is used.
    ''' </summary>
    Private Sub LoadDate_Name()
        StrSql = "Select * from File154 where AssesseeNo='" & intAssesseeNo.ToString & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For intCount As Short = 0 To sprDoc_Sheet1.NonEmptyRowCount - 1
                Dim ObjRow() As DataRow
                ObjRow = dt.Select("FileName='" & sprDoc_Sheet1.Cells(intCount, 3).Text.Replace("'", "''") & "'")
                If ObjRow.Length > 0 Then
                    sprDoc_Sheet1.Cells(intCount, 0).Text = ObjRow(0)("FileDesc").ToString
                    sprDoc_Sheet1.Cells(intCount, 1).Text = ObjRow(0)("FileDate").ToString
                End If
            Next
        End If
        dt.Reset()
    End Sub

    ''' <summary>
    ''' Replace-all save: every File154 row for the assessee is deleted, whatever its AY. The
    ''' reselect then yields an empty table with the schema, one row is added per non-empty grid
    ''' row, and UpdateDataSet writes them back.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        StrSql = "delete from File154 where AssesseeNo='" & intAssesseeNo.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "select * from File154 where AssesseeNo='" & intAssesseeNo.ToString & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        For intCount As Short = 0 To sprDoc_Sheet1.NonEmptyRowCount - 1
            Dim ObjRow As DataRow
            ObjRow = dt.NewRow
            ObjRow("AssesseeNo") = intAssesseeNo.ToString
            ObjRow("AY") = strAY
            ObjRow("FileDesc") = sprDoc_Sheet1.Cells(intCount, 0).Text
            ObjRow("FileDate") = sprDoc_Sheet1.Cells(intCount, 1).Text
            ObjRow("FileName") = sprDoc_Sheet1.Cells(intCount, 3).Text
            dt.Rows.Add(ObjRow)
        Next
        Connect.UpdateDataSet(StrSql, dt)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Any runtime error jumps to L0, which logs and reports it, and the form stays open.
        On Error GoTo L0
        Dim file1 As New FolderBrowserDialog
        Dim intCount As Int16 = 0
        If file1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Ends running copies of the decrypt tool before new ones are started.
            Dim processes() As Process = Process.GetProcessesByName("TPPDFNew")
            For Each process1 As Process In processes
                process1.Kill()
            Next
            Dim FolderList() As String
            FolderList = Directory.GetFiles(file1.SelectedPath)
            ' STUFF replaces characters 4 to 8, so "ABCDE1234F" becomes FilePAN "ABCXXXXX4F".
            ' panDOB is the lowercase PAN followed by the DOB without slashes. Only rows where
            ' both are ten characters are kept.
            StrSql = "select AssesseeNo,upper( STUFF(PAN,4,5,'xxxxx')) as FilePAN,(lower(pan)+ replace(DOB,'/','')) as panDOB from AssesseeInfo where len(Pan)=10 and len(dob)=10"
            Dim dt As DataTable = Connect.GetTable(StrSql)
            StrSql = "select * from File154"
            Dim dt154 As DataTable = Connect.GetTable(StrSql)

            Dim strdirectory As String
            strdirectory = Directory.GetParent(file1.SelectedPath).ToString
            ' Processed source files are moved into a "Saved154" folder beside the chosen one.
            If Not Directory.Exists(strdirectory & "/Saved154") Then Directory.CreateDirectory(strdirectory & "/Saved154")

            For Each strfile In FolderList
                If strfile.Contains("_") = True Then
                    ' For "R_abcxxxxx4f_1.pdf", element 1 is "abcxxxxx4f", which is uppercased to
                    ' match FilePAN.
                    Dim strArr() As String = Path.GetFileName(strfile).Split("_")
                    If strArr.Length > 1 Then
                        Dim objrow() As DataRow = dt.Select("FilePAN='" & UCase(strArr(1)).Replace("'", "''") & "'")

                        If objrow.Length > 0 Then
                            Dim objrow1() As DataRow = dt154.Select("AssesseeNo='" & objrow(0)("AssesseeNo").ToString & "'")

                            Dim strPANDOB As String = objrow(0)("pandob").ToString
                            Dim strFileName As String = strfile
                            ' The sequence number is the assessee's File154 row count, read once
                            ' before the loop, plus one.
                            Dim strNewFilePath As String = Trim(strSharedFolderPath & "\e-Return Ack\" & objrow(0)("AssesseeNo").ToString & " " & strAY.ToString & " " & (objrow1.Length + 1).ToString & " 154Intimation.pdf")
                            Shell(Application.StartupPath & "\TPPDFNew.exe """ + strFileName + """ """ + strNewFilePath + """ decrypt """ + strPANDOB.Replace("""", "") & """ 10100000 """, AppWinStyle.MinimizedFocus)
                            If Not File.Exists(strNewFilePath) Then System.Threading.Thread.Sleep(3000)
                            ' Records the new path under the current AY with an empty file date.
                            Save_DBFile(objrow(0)("AssesseeNo"), "", strNewFilePath)
                            intCount += 1

                            ' Moving the source out of the chosen folder keeps a repeat import
                            ' from picking it up again.
                            My.Computer.FileSystem.MoveFile(strFileName, strdirectory & "\Saved154\" & Path.GetFileName(strfile).ToString)

                        End If
                    End If
                End If
            Next
            ShowMessage(intCount.ToString & " File Saved Successfully")
        End If
        ' The form closes after an import or after the dialog is cancelled.
        Me.Close() : Exit Sub
L0: LogError("frmFileManager - btnSaveFile")
        ReportErrors()
    End Sub
    ''' <summary>
    ''' The assessee number goes into the SQL unquoted as a number. AY comes from the shared strAY,
    ''' and text values have their apostrophes doubled.
    ''' </summary>
    Private Sub Save_DBFile(ByVal intANo As Long, ByVal strFileDate As String, ByVal strFileName As String)
        StrSql = "insert into File154(AssesseeNo,AY,FileDate,FileName) values(" & intANo.ToString & ",'" & strAY.Replace("'", "''") & "','" & strFileDate.Replace("'", "''") & "','" & strFileName.Replace("'", "''") & "')"
        Connect.RunSql(StrSql)
    End Sub
End Class
