' Loads the mail-checking settings from the shared database, deletes empty PDF files under the
' shared folder, and then hands off to one of several mail readers. mainform reads the
' SharedFolder option into DBPath, fills the assessee table, and copies the first DocumentSetting
' row into class fields, falling back to built-in search text and a default date where a column is
' blank. SettingFlag picks the route: 0 runs the Outlook reader, and 1 runs a POP3 or IMAP path
' that first loads the assessees marked for checking into dtEmailList. DeleteZeroSizeFile builds
' its paths from DBPath, so it only works after mainform has read the shared folder.
Imports System.Data.SqlClient

Partial Public Class clsDcoManager
    ''' <summary>
    ''' Set to True whenever strAutomaticRun is "True". mainform assigns that value just before the
    ''' test, so the flag is always True once that point is reached.
    ''' </summary>
    Dim blnManualRun As Boolean
    ''' <summary>
    ''' Filled only on the POP3/IMAP route. It is a field so the mail readers can use the list. Fill
    ''' adds rows to what the table already holds, so repeated calls accumulate rows.
    ''' </summary>
    Dim dtEmailList As New DataTable
    ''' <summary>
    ''' Any runtime error in this routine jumps to Err_Handler, which shows the error text and ends
    ''' the run.
    ''' </summary>
    Public Sub mainform()

        On Error GoTo Err_Handler

        Dim x As String = My.Computer.Name
        Dim strSearchDate As String

        Dim strIntimationSearch As String
        Dim strITRVSearch As String
        Dim strITRVReceipt As String
        Dim intSettingFlag As Short
        Dim strAutomaticRun As String
        Dim strPop3Host As String
        Dim strPort As String
        Dim intUseSSL As Short
        Dim intUseIMAP As Short = 0

        ' Counts running processes that share this program's name. A second instance gets a
        ' warning, and the run then continues.
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            MsgBox("Another Instance of Document Manager(For Checking Mails from Outlook/Pop3)  is already running." & vbCrLf & " Please wait untill the process is completed", MsgBoxStyle.Exclamation)
        End If

        MakeConnection()

        strSql = "Select KeyValue from ITOptions WHERE KeyName='SharedFolder'"

        If cnTPIT.State <> ConnectionState.Open Then
            cnTPIT.Open()
        End If

        Dim CmdGetPath As New SqlCommand(strSql, cnTPIT)

        ' ExecuteScalar returns the first column of the first row. The backslash added next lets
        ' later code append subfolder names directly.
        DBPath = CmdGetPath.ExecuteScalar

        DBPath = DBPath & "\"

        strSql = "Select * From AssesseeInfo"

        daAssessee = New SqlDataAdapter(strSql, cnTPIT)

        daAssessee.Fill(dsAssessee, "AssesseeInfo")

        dtAssessee = dsAssessee.Tables("AssesseeInfo")

        Dim dsDocumentSetting As New DataSet
        Dim dtDocumentSetting As New DataTable
        strSql = "Select * From DocumentSetting"

        Dim daDocumentSetting As New SqlDataAdapter(strSql, cnTPIT)
        daDocumentSetting.Fill(dsDocumentSetting, "DocumentSetting")

        dtDocumentSetting = dsDocumentSetting.Tables("DocumentSetting")
        ' With no settings row, the routine ends silently before any mail check runs.
        If dtDocumentSetting.Rows.Count = 0 Then Exit Sub
        strITRVSearch = ""
        strIntimationSearch = ""
        strITRVReceipt = ""
        strSearchDate = ""
        strAutomaticRun = "True"
        intSettingFlag = -1
        strPop3Host = ""
        strPort = ""

        If dtDocumentSetting.Rows.Count > 0 Then
            strITRVSearch = dtDocumentSetting.Rows(0).Item("ITRVSearch").ToString
            strIntimationSearch = dtDocumentSetting.Rows(0).Item("IntimationSearch").ToString
            strSearchDate = dtDocumentSetting.Rows(0).Item("SearchDate").ToString
            strITRVReceipt = dtDocumentSetting.Rows(0).Item("ITRVReceipt").ToString
            strPop3Host = dtDocumentSetting.Rows(0).Item("Pop3Host").ToString
            strPort = dtDocumentSetting.Rows(0).Item("PortNumber").ToString
            ' Val reads the leading number. A stored "1" gives 1, while a blank or NULL column
            ' gives 0 and therefore selects the Outlook route. The -1 message below appears only
            ' when -1 is actually stored.
            intSettingFlag = Val(dtDocumentSetting.Rows(0).Item("SettingFlag").ToString)
            intUseSSL = Val(dtDocumentSetting.Rows(0).Item("UseSSL").ToString)
            intUseIMAP = Val(dtDocumentSetting.Rows(0).Item("UseIMAP").ToString)

            txtAdditionalEmail = dtDocumentSetting.Rows(0).Item("AdditionalEmail").ToString
        End If
        ' Only a flag of 1 marks POP3. Every other value, including -1, marks Outlook.
        If intSettingFlag = 1 Then
            optPop3 = True
        Else
            optOutlook = True
        End If
        If strAutomaticRun = "True" Then
            blnManualRun = True
        End If
        If strITRVSearch <> "" Then
            txtITRV = strITRVSearch
        Else
            txtITRV = "Confirmation message for Successful Efiling ReturnReference :ITRV"
        End If
        If strIntimationSearch <> "" Then
            txtIntimation = strIntimationSearch
        Else
            txtIntimation = "Intimation U/S"
        End If
        If strSearchDate <> "" Then
            mskSearchDate = strSearchDate
        Else
            mskSearchDate = "01/04/2019"
        End If
        If strITRVReceipt <> "" Then
            txtITRVReceipt = strITRVReceipt
        Else
            txtITRVReceipt = "Income Tax Return for PAN"
        End If
        If intSettingFlag = -1 Then
            MsgBox("Please Provide the Setting for the mail checking of Intimation and Acknwledgement from CPC", MsgBoxStyle.Information)
            Exit Sub
        ElseIf intSettingFlag = 0 Then
            Call DeleteZeroSizeFile()
            CheckMail2()
        ElseIf intSettingFlag = 1 Then 'pop3 checking 
            ' Only assessees whose CheckIT column is 'True' are loaded for checking.
            strSql = "select * from AssesseeEmailList where CheckIT='True'"
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT.Open()
            End If
            Dim daEmailAssesseeList As New SqlDataAdapter(strSql, cnTPIT)
            daEmailAssesseeList.Fill(dtEmailList)
            If strPop3Host <> "" Then
                txtPop3Host = strPop3Host
            End If
            If strPort <> "" Then
                txtPort = strPort
            End If


            ' With UseSSL 1 and UseIMAP 1, the IMAP-over-SSL reader runs. With UseSSL 1 and any
            ' other UseIMAP value, the POP3 SSL reader runs. For any other UseSSL value,
            ' CheckMailPop3SSL receives that value and then CheckMailPop3 runs. Each branch clears
            ' empty PDFs first.
            If intUseSSL = 1 Then
                If intUseIMAP = 1 Then
                    Call DeleteZeroSizeFile()
                    CheckMailIMAPSSL(intUseSSL)

                Else
                    Call DeleteZeroSizeFile()
                    CheckMailPop3SSL(intUseSSL)
                End If
            Else
                Call DeleteZeroSizeFile()
                CheckMailPop3SSL(intUseSSL)
                CheckMailPop3()
            End If

        End If

        Exit Sub

Err_Handler:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Walks the assessment-year folders AY-2008 through AY-2025 under the acknowledgement,
    ''' intimation and other-document folders, deleting PDFs of zero length. It uses a late-bound
    ''' Scripting.FileSystemObject.
    ''' </summary>
    Private Sub DeleteZeroSizeFile()
        On Error GoTo Err_Handler
        Dim fsoFol As Object, objFile As Object, objFolder As Object
        Dim i As Integer
        fsoFol = CreateObject("Scripting.FileSystemObject")
        For i = 2008 To 2025
            'firstly delete ack pdf file of length zero

            Dim Str As String
            ' Dir returns an empty string when nothing matches, so a year folder with no PDFs, or
            ' one that does not exist, is skipped before GetFolder is called.
            Str = Dir(DBPath & "e-Return Ack\AY-" & i.ToString & "\*.pdf")
            If Str <> "" Then


                objFolder = fsoFol.GetFolder(DBPath & "e-Return Ack\AY-" & i.ToString)
                For Each objFile In objFolder.Files
                    ' A file must be both zero bytes long and end in "pdf", compared in lower
                    ' case. For example, "ACK.PDF" gives "pdf" and qualifies. And does not
                    ' short-circuit, so FileLen runs for every file.
                    If (FileLen(DBPath & "e-Return Ack\AY-" & i.ToString & "\" & objFile.Name) = 0) And LCase(Right(objFile.Name, 3)) = "pdf" Then
                        fsoFol.deletefile(DBPath & "e-Return Ack\AY-" & i.ToString & "\" & objFile.Name)

                    End If
                Next objFile
            End If



            'secondly delete intimation file of length zero
            Str = Dir(DBPath & "Document Manager\Intimation\AY-" & i.ToString & "\*.pdf")
            If Str <> "" Then
                objFolder = fsoFol.GetFolder(DBPath & "Document Manager\Intimation\AY-" & i.ToString)
                For Each objFile In objFolder.Files
                    If (FileLen(DBPath & "Document Manager\Intimation\AY-" & i.ToString & "\" & objFile.name) = 0) And LCase(Right(objFile.Name, 3)) = "pdf" Then
                        fsoFol.deletefile(DBPath & "Document Manager\Intimation\AY-" & i.ToString & "\" & objFile.name)
                    End If
                Next objFile
            End If


            'thirdly delete other document file file of length zero
            Str = Dir(DBPath & "Document Manager\Others\AY-" & i.ToString & "\*.pdf")
            If Str <> "" Then
                objFolder = fsoFol.GetFolder(DBPath & "Document Manager\Others\AY-" & i.ToString)
                For Each objFile In objFolder.Files
                    If (FileLen(DBPath & "Document Manager\Others\AY-" & i.ToString & "\" & objFile.name) = 0) And LCase(Right(objFile.Name, 3)) = "pdf" Then
                        fsoFol.deletefile(DBPath & "Document Manager\Others\AY-" & i.ToString & "\" & objFile.name)
                    End If
                Next objFile
            End If

        Next i
Exit_Handler:
        Exit Sub
' Any error, such as a locked file, ends the sweep quietly and skips the remaining folders and
' years.
Err_Handler:
        Resume Exit_Handler
    End Sub
End Class
