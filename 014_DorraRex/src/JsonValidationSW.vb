' Validates a JSON return file against a schema chosen by form number. ITRSelection maps the form
' code to a schema file in the DITSchema folder beside the executable. It takes the JSON file path
' from its argument or from a file dialog, then passes both paths to SchemaValidation.
' SchemaValidation runs the validator and either reports success in a message or writes each error
' to a text file next to the JSON file and offers to open it in Notepad.
Imports System.IO
Imports BriteRex.API21

Public Class JsonValidationSW
    Private Sub SchemaValidation(ByVal strJsonFilePath As String, ByVal strSchemaPath As String)
        Dim myJSV As New JSonValidatorResponse
        Dim strJsonString As String
        strJsonString = IO.File.ReadAllText(strJsonFilePath)
        myJSV = JsonValidator.ValidateITRJson(strSchemaPath, strJsonString)
        Dim folderPath As String = Path.GetDirectoryName(strJsonFilePath)
        Dim strFilePath As String = folderPath & "\Validation Error.txt"
        ' The old error file is removed on every run, valid or not, so a stale error list never
        ' remains beside a file that now passes.
        If File.Exists(strFilePath) Then
            File.Delete(strFilePath)
        End If
        strJsonString = Nothing
        ' An empty ErrorList is the only success case; any entry sends the user to the error log
        ' instead.
        If myJSV.ErrorList.Count = 0 Then
            ShowMessage("Valid Json File from DIT Json Validator.")
        Else
            Using sw As New StreamWriter(strFilePath)
                For Each errorString As String In myJSV.ErrorList
                    sw.WriteLine(errorString)
                Next
                sw.Flush()
                sw.Close()
            End Using

            Dim strMsg As String = "Errors Found during validation from Json Schema.  Please refer Error log File."
            If ShowDialogMSG(strMsg) = DialogResult.Yes Then
                ' Shell with Wait set to False returns at once, so Notepad stays open on its own
                ' while this method finishes.
                Shell("notepad.exe " & strFilePath, AppWinStyle.MaximizedFocus, False)
            End If
        End If
    End Sub

    Public Sub ITRSelection(ByVal ITRNo As String, Optional ByVal myJson As String = "")
        Dim Schema As String = ""
        Dim SchemaPath As String
        Select Case ITRNo
            Case "1"
                Schema = "ITR-1_2021.json"
            Case "2"
                Schema = "ITR-2_2021.json"
            Case "3"
                Schema = "ITR-3_2021.json"
            Case "4"
                Schema = "ITR-4_2021.json"
            Case "5"
                Schema = "ITR-5_2021.json"
            Case "6"
                Schema = "ITR-6_2021.json"
            Case "7"
                Schema = "ITR-7_2021.json"
            Case "3CA"
                Schema = "FORM3CA3CD.json"
            Case "3CB"
                Schema = "FORM3CB3CD.json"
            Case "10BB"
                ' The year strings are compared character by character, so "2022-23" sorts before
                ' "2023-24" and gets the older schema, while "2023-24" and later years get the New
                ' one.
                If DorraRex.strAY < "2023-24" Then
                    Schema = "FORM10BB.json"
                Else
                    Schema = "FORM10BBNew.json"
                End If
            Case "29C"
                Schema = "FORM29C.json"
            Case "29B"
                Schema = "FORM29B.json"
            Case "3CEB"
                Schema = "FORM3CEB.json"
            Case "10B"
                If DorraRex.strAY < "2023-24" Then
                    Schema = "Form10B.json"
                Else
                    Schema = "Form10BNew.json"
                End If
        End Select
        SchemaPath = Application.StartupPath & "\DITSchema\" & Schema
        ' The optional argument holds a JSON file path; when it is blank the user picks a file,
        ' and Cancel ends the routine without validating.
        If myJson = "" Then
            Dim objFileDialog As New OpenFileDialog
            Dim strFileName As String
            objFileDialog.DefaultExt = ".json"

            objFileDialog.Filter = "Json File (*.json)|*.json"
            If objFileDialog.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If
            strFileName = objFileDialog.FileName
            SchemaValidation(strFileName, SchemaPath)
        Else
            SchemaValidation(myJson, SchemaPath)
        End If
    End Sub
End Class
