' Checks the XML return file at frmITR1.filePath against the ITR-1 schema beside the executable as
' soon as the form loads, then reports the result and closes. SchemaValidation resets the shared
' flag, prepares the error output, and reads the whole file through a validating reader.
' ValidationCallback is Shared, so it reaches that reader's text reader and the flag through
' Shared fields. File number 1 must be open before reading starts, because each callback writes to
' it.
Imports System.Xml
Imports System.IO
Imports System.Xml.XPath
Imports System.Xml.Schema


Public Class frmValidator
    Shared Mreader As XmlValidatingReader = Nothing
    Shared Mtreader As XmlTextReader = Nothing
    Shared blnValidFile As Boolean
    Shared ErrorFileName As String = Application.StartupPath & "\ITRerror.txt"
    Shared strErrDetails As String

    ''' <summary>
    ''' Any schema message, warning or error, clears the valid flag; line and position come from
    ''' Mtreader, where reading stood when the event fired.
    ''' </summary>
    Shared Sub ValidationCallback(ByVal sender As Object, ByVal args As ValidationEventArgs)
        blnValidFile = False
        If ErrorFileName = "" Then
            strErrDetails = strErrDetails & args.Severity.ToString & ": Line No: " & Mtreader.LineNumber.ToString & " Position: " & Mtreader.LinePosition.ToString & " - " & args.Message & vbNewLine
        Else
            strErrDetails = args.Severity.ToString & ": Line No: " & Mtreader.LineNumber.ToString & " Position: " & Mtreader.LinePosition.ToString & " - " & args.Message
            WriteLine(1, strErrDetails)
        End If
    End Sub
    Private Sub SchemaValidation()
        Dim cXmlSchColl As New XmlSchemaCollection
        blnValidFile = True
        ' Removes the previous log so each run's output starts empty.
        If File.Exists(ErrorFileName) = True Then File.Delete(ErrorFileName)
        If ErrorFileName = "" Then
            strErrDetails = ""
        Else
            FileOpen(1, ErrorFileName, OpenMode.Output)
        End If

        cXmlSchColl.Add(Nothing, New XmlTextReader(Application.StartupPath & "\ITR-1_2016_Main.xsd"))
        Mtreader = New XmlTextReader(frmITR1.filePath)
        Mtreader.DtdProcessing = DtdProcessing.Prohibit
        Mreader = New XmlValidatingReader(Mtreader)
        Mreader.Schemas.Add(cXmlSchColl)
        Mreader.ValidationType = ValidationType.Schema
        AddHandler Mreader.ValidationEventHandler, AddressOf ValidationCallback
        ' Reading to the end drives validation; schema problems arrive through ValidationCallback
        ' rather than as exceptions.
        While Mreader.Read
        End While
        Mreader.Close()
        If ErrorFileName = "" Then
            MessageBox.Show(strErrDetails)
            Shell("notepad.exe " & ErrorFileName, AppWinStyle.MaximizedFocus)
        Else
            FileClose(1)
        End If
        Me.Cursor = Cursors.Default
        If blnValidFile = True Then
            MsgBox("Valid XML Return File", MsgBoxStyle.Information)
            Me.Close()
        Else
            If ErrorFileName = "" Then
                MsgBox("Errors Found in XML Return File.", MsgBoxStyle.Critical)
            Else
                Dim msg As String = "Errors Found in XML Return File.  Please refer Error log File."
                If MsgBox(msg, MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Shell("notepad.exe " & ErrorFileName, AppWinStyle.MaximizedFocus)
            End If
            Me.Close()
        End If
    End Sub
    Private Sub frmValidator_Load(sender As Object, e As EventArgs) Handles Me.Load
        SchemaValidation()
    End Sub
End Class
