' Checks an XML return file against an XML schema and reports each schema error, either in the
' on-screen details box or in a text log file. On load, the schema path comes from the first
' command-line argument and the user picks the input file. A log path is then built from that
' file's folder, and validation starts at once through the Validate button handler.
' butValidate_Click streams the input through a validating reader while the shared
' ValidationCallback records each error, with shared fields carrying the valid flag, the error
' text and the log choice between them.
Imports System.Xml
Imports System.Xml.Schema

Partial Public Class frmERValidator

    ''' <summary>
    ''' These are Shared so that the Shared ValidationCallback can reach them.
    ''' </summary>
    Private Shared reader As XmlValidatingReader = Nothing
    ''' <summary>
    ''' The text reader is kept apart from the validating reader because the callback reads its
    ''' LineNumber and LinePosition to place each error.
    ''' </summary>
    Private Shared treader As XmlTextReader = Nothing
    ''' <summary>
    ''' This is set True before each run and cleared by ValidationCallback, so it stays True only
    ''' when no validation event fires.
    ''' </summary>
    Private Shared blnValidFile As Boolean
    Private Shared strErrDetails As String
    ''' <summary>
    ''' An empty value means errors collect in strErrDetails for the screen; otherwise each error
    ''' goes straight to file number 1.
    ''' </summary>
    Private Shared ErrorFileName As String = String.Empty

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(frmERValidator)
    End Sub

    Private Sub frmXMLValidator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim arrTemp As Object
        Dim strFormName As String
        Dim fd As OpenFileDialog
        Dim curlen As Short

        ' Element 0 is the program itself, so the schema file name is element 1, resolved against
        ' the startup folder.
        arrTemp = System.Environment.GetCommandLineArgs()
        If arrTemp.Length > 1 AndAlso arrTemp(1) <> "" Then
            strFormName = arrTemp(1)
            txtSchema.Text = Application.StartupPath & "\" & strFormName
        Else
            MsgBox("Improper call to 'GalreRen XML Validator'", MsgBoxStyle.Critical)
            Me.Close()
        End If

        Me.Text = Application.ProductName & " - Ver " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString

        fd = New OpenFileDialog()
        ' The dialog starts in the folder stored under the "e-Return File Path" entry.
        fd.InitialDirectory = _
            RegAccess.GetKeyValue("Software\Chartered Information System\GalreRen ITER", "e-Return File Path")
        fd.Filter = "XML Files (*.xml)|*.xml|All files (*.*)|*.*"
        fd.FilterIndex = 1
        ' Existence is not checked here; a missing file surfaces later as a runtime error in the
        ' Validate handler.
        fd.CheckFileExists = False
        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtInputFile.Text = fd.FileName
        Else : Exit Sub
        End If

        'Assign same path & file name to error logfile
        curlen = Len(txtInputFile.Text)
        ' This scans back to the last backslash: for "C:\Data\ret.xml", curlen stops at 8 and the
        ' log becomes "C:\Data\Validation Error.txt". With no backslash, curlen reaches 0 and only
        ' the bare log name remains.
        Do Until curlen < 1
            If Mid(txtInputFile.Text, curlen, 1) = "\" Then Exit Do
            curlen = curlen - 1
        Loop
        txtErrorLogFile.Text = Mid(txtInputFile.Text, 1, curlen) & "Validation Error.txt"

        ' Validation runs immediately, without waiting for a click.
        butValidate_Click(sender, New System.EventArgs)
    End Sub

    Public Shared Sub ValidationCallback(ByVal sender As Object, ByVal args As ValidationEventArgs)
        blnValidFile = False
        If ErrorFileName = "" Then
            ' In screen mode, messages pile up with a CRLF between each, for display once reading
            ' ends.
            strErrDetails = strErrDetails & args.Severity.ToString & ": Line No: " & treader.LineNumber.ToString & " Position: " & treader.LinePosition.ToString & " - " & args.Message & vbCrLf
        Else
            strErrDetails = args.Severity.ToString & ": Line No: " & treader.LineNumber.ToString & " Position: " & treader.LinePosition.ToString & " - " & args.Message
            ' Each message overwrites strErrDetails and is written at once to file number 1, which
            ' the Validate handler opened before reading. WriteLine ends the line and wraps the
            ' string in quotation marks.
            WriteLine(1, strErrDetails)
        End If
    End Sub

    Private Sub butValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butValidate.Click

        ' Any runtime error, such as a missing file or malformed XML, jumps to no_file, which
        ' shows the error and exits.
        On Error GoTo no_file

        Dim varErrorMsg As String
        Dim x As XmlSchemaCollection = New XmlSchemaCollection

        If txtSchema.Text = "" Then
            MsgBox("Please Specify XML Schema to validate against", MsgBoxStyle.Information)
            butChangeSchema.Focus()
            Exit Sub
        End If

        If txtInputFile.Text = "" Then
            MsgBox("Please specify Input XML file name to be validated", MsgBoxStyle.Information)
            txtInputFile.Focus()
            Exit Sub
        End If

        Cursor = Windows.Forms.Cursors.WaitCursor
        ' The flag and mode are reset before the reader starts, because the callback reads both
        ' during Read.
        blnValidFile = True
        ErrorFileName = txtErrorLogFile.Text

        If ErrorFileName = "" Then
            strErrDetails = ""
            txtErrorDetails.Text = ""
        Else
            ' Output mode empties any existing log of the same name.
            FileOpen(1, ErrorFileName, OpenMode.Output)
        End If

        ' Passing Nothing makes the collection take the namespace from the schema's own
        ' targetNamespace.
        x.Add(Nothing, New XmlTextReader(txtSchema.Text))
        treader = New XmlTextReader(txtInputFile.Text)
        reader = New XmlValidatingReader(treader)
        reader.Schemas.Add(x)
        reader.ValidationType = ValidationType.Schema
        ' The handler must be attached before the first Read, since validation events fire while
        ' reading and are not replayed.
        AddHandler reader.ValidationEventHandler, AddressOf ValidationCallback

        'Reading the xml file through reader for validation against schema
        Do While (reader.Read())
        Loop
        ' By this point every validation event has run, so blnValidFile and the error text are
        ' final.
        reader.Close()

        'Display Error Message based on Error Logfile name
        If ErrorFileName = "" Then
            txtErrorDetails.Text = strErrDetails
        Else
            ' The log is closed before the prompt so that Notepad sees the complete file.
            FileClose(1)
        End If

        Cursor = Windows.Forms.Cursors.Default
        If blnValidFile Then
            MsgBox("Valid XML Return File", MsgBoxStyle.Information)
            Me.Close()
        Else
            If ErrorFileName = "" Then
                MsgBox("Errors Found in XML Return File.", MsgBoxStyle.Critical)
            Else
                varErrorMsg = "Errors Fount in XML Return File.  Please refer Error log File." & txtErrorLogFile.Text & "  Open Error log File ?"
                If MsgBox(varErrorMsg, MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The path is quoted so that folders with spaces reach Notepad as one
                    ' argument.
                    Shell("notepad.exe """ & ErrorFileName & """", AppWinStyle.MaximizedFocus)
                End If
            End If
            ' The form closes in both outcomes, so each run ends the program.
            Me.Close()
        End If

goBack:
        Exit Sub

no_file:
        ' Cursor and log file are left as they stood when the error hit.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation, "GalreRen XML Validator - Error")
        Resume goBack
    End Sub

    Private Sub butBrowseInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBrowseInput.Click
        Dim fd As OpenFileDialog
        fd = New OpenFileDialog()
        ' This uses the same starting folder as the load-time dialog.
        fd.InitialDirectory = _
        RegAccess.GetKeyValue("Software\Chartered Information System\GalreRen ITER", "e-Return File Path")
        fd.Filter = "XML Files (*.xml)|*.xml|All files (*.*)|*.*"
        fd.FilterIndex = 1
        fd.CheckFileExists = False
        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtInputFile.Text = fd.FileName
        Else : Exit Sub
        End If
    End Sub

    Private Sub butBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBrowseOutput.Click
        Dim fd As OpenFileDialog
        fd = New OpenFileDialog()
        ' No initial folder is set, so the dialog opens wherever Windows chooses.
        fd.Filter = "Text Files (*.txt)|*.txt|All files (*.*)|*.*"
        fd.FilterIndex = 1
        fd.CheckFileExists = False
        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtErrorLogFile.Text = fd.FileName
        Else : Exit Sub
        End If
    End Sub

    Private Sub butChangeSchema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butChangeSchema.Click
        Dim fd As OpenFileDialog
        fd = New OpenFileDialog()
        fd.Filter = "XML Schema (*.xsd)|*.xsd|All files (*.*)|*.*"
        fd.FilterIndex = 1
        fd.CheckFileExists = False
        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSchema.Text = fd.FileName
        Else : Exit Sub
        End If
    End Sub

    Private Sub frmERValidator_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The current schema path is saved on every close, including closes from the load handler.
        RegAccess.SetKeyValue("Software\Chartered Information System\GalreRen ITER", "e-Return Schema", txtSchema.Text)
    End Sub

    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    Private Sub butAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAbout.Click
        frmAbout.DefInstance.ShowDialog()
    End Sub

    Private Sub txtErrorLogFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtErrorLogFile.TextChanged
        ' Any non-empty change to a path clears stale error text from an earlier run.
        If txtErrorLogFile.Text <> "" Then txtErrorDetails.Text = ""
    End Sub

    Private Sub txtInputFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInputFile.TextChanged
        If txtInputFile.Text <> "" Then txtErrorDetails.Text = ""
    End Sub

    Private Sub txtSchema_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchema.TextChanged
        If txtSchema.Text <> "" Then txtErrorDetails.Text = ""
    End Sub

    Private Sub txtInputFile_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtInputFile.DragEnter
        ' Only file drops are accepted; other data leaves the effect at None, so the drop is
        ' refused.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.All
    End Sub

    Private Sub txtInputFile_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtInputFile.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
        Else : Exit Sub
        End If

        Dim files() As String
        files = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' Only the first dropped file counts. EndsWith is case-sensitive here, so a name ending
        ' ".XML" is ignored.
        If files(0).EndsWith(".xml") Then
            txtInputFile.Text = files(0)
        End If
    End Sub

    Private Sub txtErrorLogFile_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtErrorLogFile.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.All
    End Sub

    Private Sub txtErrorLogFile_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtErrorLogFile.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
        Else : Exit Sub
        End If

        Dim files() As String
        files = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' As with the input box, only the first file is used, and only if it ends in lower-case
        ' ".txt".
        If files(0).EndsWith(".txt") Then
            txtErrorLogFile.Text = files(0)
        End If
    End Sub

End Class
