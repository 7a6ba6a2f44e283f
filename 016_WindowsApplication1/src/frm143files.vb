' Lists, imports and records the 143 intimation PDFs for the current assessee and assessment year,
' using a spreadsheet grid whose columns hold the description (0), date (1), an action button (2)
' and the full file path (3). Loading scans the shared "e-Return Ack" folder for names shaped
' "<AssesseeNo> <AY> <FileNo> 143Intimation.pdf" and then fills description and date from the
' File154 table. Importing, whether one file or a whole folder, runs the external TPPDFNew.exe to
' write the PDF under that name. Every method reads module-level state (shared folder path, year,
' assessee number, StrSql) that must be set before the form opens.
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Public Class frm143files

    Private Sub frm143files_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "TaxPro IT - Intimation Files - A.Y. " & strAY & " - " & strAssesseeName & " "
        Call Load143Intimation()
    End Sub

    ''' <summary>
    ''' Leaves the grid untouched when no shared folder is configured. Matching uses the
    ''' space-separated name, so "12 Y 5 143Intimation.pdf" gives arrF(0)="12" and arrF(1)="Y", and
    ''' it shows only when those equal intAssesseeNo and strAY. Rows are written from 0 in the order
    ''' the folder returns them, each getting an "Open File" button.
    ''' </summary>
    Sub Load143Intimation()
        If strSharedFolderPath = "" Then Exit Sub
        Dim arrFile() As String = Directory.GetFiles(strSharedFolderPath & "\e-Return Ack")
        Dim intRow As Int16 = 0, strFname As String
        For Each file As String In arrFile
            strFname = file.Substring(file.LastIndexOf("\") + 1)
            If strFname.EndsWith("143Intimation.pdf") Then
                Dim arrF() As String = strFname.Split(CChar(" "))
                If strAY = arrF(1) And intAssesseeNo = arrF(0) Then
                    sprDoc_Sheet1.Cells(intRow, 3).Text = strSharedFolderPath & "\e-Return Ack\" & strFname
                    Dim cellBtn As New ButtonCellType
                    cellBtn.Text = "Open File"
                    cellBtn.TextColor = Color.BlueViolet
                    sprDoc_Sheet1.Cells(intRow, 2).CellType = cellBtn
                    intRow += 1
                End If
            End If
        Next
        ' Must run after the rows exist, because it matches on the paths just written to column 3.
        Call LoadDate_Name()
    End Sub
    ''' <summary>
    ''' Adds an empty row whenever the user moves forward off the grid, so entries can keep growing
    ''' downwards.
    ''' </summary>
    Private Sub sprDoc_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDoc.Advance
        If e.AdvanceNext = True Then Me.sprDoc_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Column 2 acts as Save or Open: a cell with no cell type counts as "Save File", and any
    ''' button caption other than "Save File" opens the path in column 3 with its associated
    ''' program.
    ''' </summary>
    Private Sub sprDoc_ButtonClicked(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprDoc.ButtonClicked
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder where want to save all files.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            Exit Sub
        End If
        Dim strbtn As String = CStr(If(sprDoc_Sheet1.Cells(e.Row, 2).CellType Is Nothing, "Save File", CType(sprDoc_Sheet1.Cells(e.Row, 2).CellType, ButtonCellType).Text))
        If strbtn = "Save File" Then
            Dim OpenFileDialog1 As New System.Windows.Forms.OpenFileDialog
            OpenFileDialog1.Filter = "All Files (*.*)|*.*"
            OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            OpenFileDialog1.Title = "Save File"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim strPANDOB As String = frmAssesseeIndex.txtPANDOB.Text
                Dim strFileNo As String = frmAssesseeIndex.txtFileNo.Text
                Dim strFullPath As String = OpenFileDialog1.FileName
                ' The destination follows the same "<AssesseeNo> <AY> <FileNo> 143Intimation.pdf"
                ' pattern that Load143Intimation parses, so saved files reappear on the next load.
                Dim strDestAddress As String = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & strFileNo.ToString & " 143Intimation.pdf")
                ' Shell does not wait, so the tool runs alongside; it gets the chosen file, the
                ' destination and the PAN/DOB text from the assessee index form.
                Shell(Application.StartupPath & "\TPPDFNew.exe """ & strFullPath & """ """ & strDestAddress & """ decrypt """ & strPANDOB & """ 10100000 """, AppWinStyle.MinimizedFocus, False, -1)
                ' Pauses once for three seconds only when the output is not there yet, giving the
                ' external tool time before the row is switched to "Open File".
                If File.Exists(strDestAddress) = False Then Threading.Thread.Sleep(3000)
                Dim cellBtn As New ButtonCellType
                cellBtn.Text = "Open File"
                sprDoc_Sheet1.Cells(e.Row, 2).CellType = cellBtn
                sprDoc_Sheet1.Cells(e.Row, 3).Text = strDestAddress
            End If
        Else
            Process.Start(sprDoc_Sheet1.Cells(e.Row, 3).Text)
        End If
    End Sub

    ''' <summary>
    ''' Switches the grid to a list of assessees (name, PAN) whose numbers are not in the string
    ''' from GetAssesseeList, which is placed inside a SQL IN clause. An empty string leaves the
    ''' grid cleared and the Save button hidden.
    ''' </summary>
    Private Sub btnNotSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotSave.Click
        btnSave.Visible = False
        sprDoc_Sheet1.RowCount = 0
        sprDoc_Sheet1.Columns(3).Visible = True
        Dim clsfl As New clsFileList
        Dim strnoClient As String = clsfl.GetAssesseeList()
        If strnoClient = "" Then Exit Sub
        StrSql = "select AssesseeName,PAN from AssesseeInfo where AssesseeNo not in (" & strnoClient & ")"
        Dim dt As DataTable = GetTable(StrSql)
        sprDoc_Sheet1.DataAutoCellTypes = True
        sprDoc_Sheet1.DataAutoSizeColumns = True
        If dt.Rows.Count > 0 Then
            sprDoc_Sheet1.DataSource = dt
            sprDoc_Sheet1.Columns(0).Label = "Assessee Name"
            sprDoc_Sheet1.Columns(1).Label = "PAN"
            sprDoc_Sheet1.BindDataColumn(0, "AssesseeName")
            sprDoc_Sheet1.BindDataColumn(1, "PAN")
        End If
    End Sub

    ''' <summary>
    ''' Looks up each non-empty row's full path (column 3) in File154 rows for this assessee and
    ''' copies FileDesc and FileDate from the first match into columns 0 and 1.
    ''' </summary>
    Private Sub LoadDate_Name()
        StrSql = "Select * from File154 where AssesseeNo='" & intAssesseeNo.ToString & "'"
        Dim dtR As DataTable = GetTable(StrSql)
        If dtR.Rows.Count > 0 Then
            For i As Int16 = 0 To sprDoc_Sheet1.NonEmptyRowCount - 1
                Dim drr() As DataRow = dtR.Select("FileName='" & sprDoc_Sheet1.Cells(i, 3).Text & "'")
                If drr.Length > 0 Then
                    sprDoc_Sheet1.Cells(i, 0).Text = drr(0)("FileDesc").ToString
                    sprDoc_Sheet1.Cells(i, 1).Text = drr(0)("FileDate").ToString
                End If
            Next
        End If
        dtR.Reset()
    End Sub

    ''' <summary>
    ''' Replaces rather than merges: every File154 row for the assessee is deleted, then one row per
    ''' non-empty grid row is added. Re-reading after the delete yields an empty table that still
    ''' carries the schema for NewRow.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        StrSql = "delete from File154 where AssesseeNo='" & intAssesseeNo.ToString & "'"
        RunSql(StrSql)

        StrSql = "select * from File154 where AssesseeNo='" & intAssesseeNo.ToString & "'"
        Dim dtR As DataTable = GetTable(StrSql)
        For i As Int16 = 0 To sprDoc_Sheet1.NonEmptyRowCount - 1
            Dim drNew As DataRow = dtR.NewRow
            drNew("AssesseeNo") = intAssesseeNo.ToString
            drNew("AY") = strAY
            drNew("FileDesc") = sprDoc_Sheet1.Cells(i, 0).Text
            drNew("FileDate") = sprDoc_Sheet1.Cells(i, 1).Text
            drNew("FileName") = sprDoc_Sheet1.Cells(i, 3).Text
            dtR.Rows.Add(drNew)
        Next
        UpdateDataSet(StrSql, dtR)
        ShowMessage("File Saved Successfully...")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Any runtime error jumps to L0 to be logged, and on that path the form stays open.
        On Error GoTo L0
        Dim fdlg As New System.Windows.Forms.FolderBrowserDialog
        Dim TotalFile As Short = 0
        If fdlg.ShowDialog() = DialogResult.OK Then
            ' Stops any running TPPDFNew instances before the batch starts its own.
            For Each p As Process In System.Diagnostics.Process.GetProcessesByName("TPPDFNew")
                p.Kill()
            Next
            Dim arrF() As String = Directory.GetFiles(fdlg.SelectedPath)
            ' FilePAN masks characters 4 to 8 of the PAN and uppercases it, e.g. "ABCDE1234F"
            ' gives "ABCXXXXX4F". panDOB is the lowercased PAN followed by the DOB with its
            ' slashes removed. Only rows whose PAN and DOB are both 10 characters take part.
            StrSql = "select AssesseeNo,File_No,upper( STUFF(PAN,4,5,'xxxxx')) as FilePAN,(lower(pan)+ replace(DOB,'/','')) as panDOB" & _
                    " from AssesseeInfo where len(Pan)=10 and len(dob)=10"
            Dim dtAssesse As DataTable = GetTable(StrSql)
            StrSql = "select * from File154"
            Dim dt143 As DataTable = GetTable(StrSql)
            Dim strParent As String = System.IO.Directory.GetParent(fdlg.SelectedPath).ToString
            ' Handled source files are moved into a "Saved143" folder beside the chosen folder, so
            ' running the batch again skips them.
            If Not System.IO.Directory.Exists(strParent & "/Saved143") Then System.IO.Directory.CreateDirectory(strParent & "/Saved143")
            For Each f As String In arrF
                If f.Contains("_") Then
                    Dim fInfo() As String = System.IO.Path.GetFileName(f).Split(CChar("_"))
                    If fInfo.Length > 1 Then
                        ' The second "_"-separated part of the file name is uppercased and must
                        ' equal a masked PAN, e.g. "x_abcxxxxx4f_y.pdf" matches "ABCXXXXX4F".
                        ' Names without "_" are skipped.
                        Dim dr() As DataRow = dtAssesse.Select("FilePAN='" & UCase(fInfo(1)) & "'")
                        If dr.Length > 0 Then
                            Dim drF() As DataRow = dt143.Select("AssesseeNo='" & dr(0)("AssesseeNo").ToString & "'")
                            Dim strpandob As String = dr(0)("pandob").ToString
                            Dim strSorce As String = f
                            Dim strDestAddress As String = Trim(strSharedFolderPath & "\e-Return Ack\" & dr(0)("AssesseeNo").ToString & " " & strAY.ToString & " " & dr(0)("File_No").ToString & " 143Intimation.pdf")
                            Shell(Application.StartupPath & "\TPPDFNew.exe """ & strSorce & """ """ & strDestAddress & """ decrypt """ & strpandob & """ 10100000 """, AppWinStyle.MinimizedFocus, False, -1)
                            If File.Exists(strDestAddress) = False Then Threading.Thread.Sleep(3000)
                            ' Records the new file with an empty date. The count and the move
                            ' follow for every matched file, whether or not the output appeared.
                            Save_DBFile(CLng(dr(0)("AssesseeNo")), "", strDestAddress)
                            TotalFile += 1
                            My.Computer.FileSystem.MoveFile(strSorce, strParent & "\Saved143\" & System.IO.Path.GetFileName(f).ToString)
                        End If
                    End If
                End If
            Next
            ShowMessage(TotalFile.ToString & " File Saved Successfully")
        End If
        Me.Close()
        Exit Sub
L0:
        ClsError.LogError("frmFileManager - btnSaveFile")
        ClsError.ReportErrors()
    End Sub
    ''' <summary>
    ''' Adds one File154 row for the current year. Single quotes in the text values are doubled so
    ''' they stay inside their SQL literals, and the assessee number goes in unquoted as a number.
    ''' </summary>
    Private Sub Save_DBFile(intANo As Long, strFileDate As String, strFileName As String)
        StrSql = "insert into File154(AssesseeNo,AY,FileDate,FileName) values(" & intANo.ToString & "," &
                    "'" & strAY.Replace("'", "''") & "','" & strFileDate.Replace("'", "''") & "','" & strFileName.Replace("'", "''") & "')"
        RunSql(StrSql)
    End Sub
End Class
