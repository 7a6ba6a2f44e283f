' Shows and logs the current VB error held in the global Err object: ReportErrors puts it in a
' message box, and LogError appends a timestamped line for a named procedure to a text file beside
' the executable.
Imports System.IO

Public Class ClsError
    Public Shared blnConnect As Boolean = True
    Public Shared Sub ReportErrors()
        Dim strDispMsg As String

        ' One error number gets a fixed size-limit message; all others show number and
        ' description.
        If Err.Number = -2147217887 Then
            strDispMsg = ("You have enter maximum Data provided in Data Base size")
            MsgBox(strDispMsg)
        Else
            strDispMsg = Err.Number & " " & Err.Description
            MsgBox(strDispMsg, MsgBoxStyle.Exclamation, "GalreRen IT - Error")
        End If
    End Sub

    Public Shared Function LogError(ByRef strProcName As String)
        Dim strErrorMsg, strLogFile As String

        'Open the log file.
        strLogFile = Application.StartupPath & "\TPIT ErrorLog.txt"
        FileOpen(1, strLogFile, OpenMode.Append)

        'Format and print error message to log file.
        strErrorMsg = Err.Number & ": " & Err.Description
        WriteLine(1, Now, strProcName, strErrorMsg)

        'Close the file.
        FileClose(1)
    End Function
End Class
