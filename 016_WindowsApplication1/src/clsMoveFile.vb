''' <summary>
''' Copies or moves PDF files for assessees from a source folder or from the shared 'e-Return Ack'
''' folder into folders on the user's desktop. Single-assessee work reads the first row of the
''' shared dtAssessee table and the shared intAssesseeNo, so these must describe the current
''' assessee before either method is called. Group work queries AssesseeInfo itself. Desktop folders
''' are created on demand and named after the assessee or the group.
''' </summary>
Public Class clsMoveFile



    ''' <summary>
    ''' Moves every PDF in strSourceFolder whose name contains the assessee's PAN into a desktop
    ''' folder named after the assessee, and returns that folder's path. The files leave the source
    ''' folder, and MoveFile throws if a file of the same name is already in the target.
    ''' </summary>
    Public Function MoveFileToFolder(ByVal strSourceFolder As String) As String
        Dim DeskTopFolder As String
        DeskTopFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        'Create folder in case if not exist
        If Not System.IO.Directory.Exists(DeskTopFolder & "\" & dtAssessee.Rows(0)("AssesseeName").ToString) Then
            ' The folder is created with apostrophes removed from the name, while the existence
            ' check and the returned path use the name unchanged.
            System.IO.Directory.CreateDirectory(DeskTopFolder & "\" & dtAssessee.Rows(0)("AssesseeName").ToString.Replace("'", ""))
        End If

        Dim target As String = Trim(DeskTopFolder & "\" & dtAssessee.Rows(0)("AssesseeName").ToString)

        Dim objDir As New System.IO.DirectoryInfo(strSourceFolder)
        Dim arrFile() As System.IO.FileInfo = objDir.GetFiles("*.pdf")
        For Each finfo As System.IO.FileInfo In arrFile

            ' The match is a plain substring test, so a file such as '<PAN>_2023.pdf' qualifies
            ' wherever the PAN appears in its name.
            If finfo.Name.Contains(dtAssessee.Rows(0)("PAN").ToString) Then
                My.Computer.FileSystem.MoveFile(finfo.FullName, target & "\" & finfo.Name)
            End If
        Next


        Return target

    End Function

    ''' <summary>
    ''' Copies e-return acknowledgement PDFs to the desktop. With an empty strGroup it copies one
    ''' file per year in strAYList for the current assessee; otherwise it copies the strAY file for
    ''' every assessee in that group. Shows the destination folder when done.
    ''' </summary>
    Public Sub MoveAckFile(ByVal strGroup As String)

        ' Any failing step, such as a missing source file or a destination that already exists, is
        ' skipped, and the method carries on to the next file and the final message.
        On Error Resume Next


        Dim strDstFolder As String = ""

        If strGroup = "" Then

            Dim DeskTopFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If Not System.IO.Directory.Exists(DeskTopFolder & "\" & dtAssessee.Rows(0)("AssesseeName").ToString.Replace("/", "")) Then
                System.IO.Directory.CreateDirectory(DeskTopFolder & "\" & dtAssessee.Rows(0)("AssesseeName").ToString.Replace("/", ""))
            End If

            strDstFolder = Trim(DeskTopFolder & "\" & dtAssessee.Rows(0)("AssesseeName").ToString.Replace("/", ""))

            Dim strAckFileName, strSrcFileName As String
            Dim strFileNo As String
            Dim intAssessee As Integer

            strAckFileName = dtAssessee.Rows(0)("AssesseeName").ToString.Replace("/", "") & "_" & dtAssessee.Rows(0)("PAN").ToString

            strFileNo = dtAssessee.Rows(0)("File_No").ToString

            For intAssessee = 0 To strAYList.Count - 1
                If strFileNo <> "" Then
                    ' Source names are '<AssesseeNo> <AY> <File_No>.pdf', or '<AssesseeNo>
                    ' <AY>.pdf' when File_No is empty. Assessee 57, year 2022-23 and file 12 give
                    ' '57 2022-23 12.pdf'.
                    strSrcFileName = strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAYList(intAssessee).ToString & " " & strFileNo.ToString & ".pdf"
                Else
                    strSrcFileName = strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAYList(intAssessee).ToString & ".pdf"
                End If

                ' File.Copy does not overwrite, so an existing 'Ack - <AY>.pdf' in the folder
                ' leaves that year uncopied.
                System.IO.File.Copy(strSrcFileName, strDstFolder & "\Ack - " & strAYList(intAssessee).ToString & ".pdf")

            Next
        Else

            Dim DeskTopFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If Not System.IO.Directory.Exists(DeskTopFolder & "\" & strGroup) Then
                System.IO.Directory.CreateDirectory(DeskTopFolder & "\" & strGroup)
            End If

            strDstFolder = Trim(DeskTopFolder & "\" & strGroup)

            ' Apostrophes in the group name are doubled so the name fits inside the SQL string
            ' literal.
            StrSql = "Select AssesseeNo,File_No,AssesseeName,PAN from AssesseeInfo where Assessee_Group='" & strGroup.Replace("'", "''") & "'"

            ' This local table hides the shared dtAssessee inside this branch.
            Dim dtAssessee As DataTable = GetTable(StrSql)
            Dim strAckFileName, strSrcFileName As String
            Dim strFileNo As String
            Dim intAssessee As Integer

            For intRow As Short = 0 To dtAssessee.Rows.Count - 1

                intAssessee = CType(dtAssessee.Rows(intRow)("AssesseeNo").ToString, Integer)
                strAckFileName = dtAssessee.Rows(intRow)("AssesseeName").ToString.Replace("/", "") & "_" & dtAssessee.Rows(intRow)("PAN").ToString
                strFileNo = dtAssessee.Rows(intRow)("File_No").ToString

                If strFileNo <> "" Then
                    strSrcFileName = strSharedFolderPath & "\e-Return Ack\" & intAssessee.ToString & " " & strAY.ToString & " " & strFileNo.ToString & ".pdf"
                Else
                    strSrcFileName = strSharedFolderPath & "\e-Return Ack\" & intAssessee.ToString & " " & strAY.ToString & ".pdf"
                End If

                If System.IO.File.Exists(strSrcFileName) = True Then
                    ' Group copies are named '<name without slashes>_<PAN>.pdf', and a copy is
                    ' attempted only when the source file exists.
                    System.IO.File.Copy(strSrcFileName, strDstFolder & "\" & strAckFileName & ".pdf")
                End If

            Next
        End If

        ShowMessage("File Saved in " & strDstFolder & " ")

    End Sub

End Class
