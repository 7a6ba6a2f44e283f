''' <summary>
''' Error Handling in the Audit-X Application.
''' </summary>
''' <remarks>This Module contains two Routines:
''' LogError - will record Errors into a Txt file.
''' ReportErrors - will report the Errors eon the User's screen with the Error Number and Description.
''' </remarks>
Module Errors

    ''' <summary>
    ''' Report Errors to the User on the Screen when an error occurs within the Audit-X Application.
    ''' </summary>
    ''' <remarks>The Error Number and Error Description are concatenated in a string prior to the 
    ''' Message Box being thrown.
    ''' </remarks>
    Public Sub ReportErrors()
        ' The message comes from Err, so call this while the error is still set.
        Dim strError As String 'prepared string to be delivered to the MsgBox
        Dim intResponse As Short

        'Formatting the Error Message to the User
        strError = Err.Number & " " & Err.Description

        'Throw a Messagebox to the screen for the user.
        intResponse = MsgBox(strError, MsgBoxStyle.Exclamation, "TaxPro Audit - Error")

    End Sub

    ''' <summary>
    ''' To enable streaming of Error Messages to an LOG file for Auditing purposes.
    ''' </summary>
    ''' <param name="strProcName">The name of the Form & Procedure returning the error.</param>
    ''' <returns>It lets the application determine what to do with the function.</returns>
    ''' <remarks>The name of the text file containing the errors is "TPIT ErrorLog.txt".
    ''' </remarks>
    Public Function LogError(ByRef strProcName As String) 'File=Application+“\TPIT ErrorLog.txt”;

        Dim strFileSpec As String
        Dim strError As String

        strFileSpec = Application.StartupPath & "\TPIT ErrorLog.txt"

        ' File number 1 is fixed and Append creates the log if it is missing. The handle is closed
        ' right after writing so the next call can reuse number 1.
        FileOpen(1, strFileSpec, OpenMode.Append)

        ' This reads the current Err object, so call it before Err is cleared or another error
        ' replaces it.
        strError = Err.Number & ": " & Err.Description

        '  Write the information into the log file.
        WriteLine(1, Now, strProcName, strError)

        '  Release the file handle.
        FileClose(1)

    End Function

End Module
