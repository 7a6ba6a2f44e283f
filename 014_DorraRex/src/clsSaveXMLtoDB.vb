''' <summary>
''' Stores a file as a byte blob in the SaveFiles table and restores it to a temporary file, on SQL
''' Server or MySQL depending on blnIsMySql. Rows are keyed by the shared intAssesseeNo, strAY in
''' upper case, and a caller-given Description. savefilestoDB reads the file with ConvertFileToByte
''' and replaces the row. openDBfiles fetches the blob and writes it out through
''' ConvertByteToAnyfile, which leaves the path in sFilePath, or clears isfileAvailable when no row
''' exists. OpenPDFFile can then open that path and delete the file once the launched program exits.
''' </summary>
Public Class clsSaveXMLtoDB

    Public sFilePath As String
    Public isfileAvailable As Boolean = True
    ''' <summary>
    ''' Reads the whole file into memory. CInt of the length limits this to files under 2 GB; a
    ''' larger length overflows the conversion.
    ''' </summary>
    Public Function ConvertFileToByte(filepath As String)
        Dim fs As IO.Stream = IO.File.OpenRead(filepath)
        Dim buffer As Byte()
        Dim br As New IO.BinaryReader(fs)
        buffer = br.ReadBytes(CInt(fs.Length))
        fs.Close()

        Return buffer

    End Function

    Public Function ConvertByteToAnyfile(Buffer As Byte(), extension As String)
        ' GetTempFileName creates an empty .tmp file and Move renames it, so "tmpAB12.tmp" with
        ' extension "pdf" becomes "tmpAB12.pdf". A null buffer still leaves that empty file in
        ' place and sFilePath set, but the method returns Nothing.
        sFilePath = System.IO.Path.GetTempFileName()

        System.IO.File.Move(sFilePath, System.IO.Path.ChangeExtension(sFilePath, extension))
        sFilePath = System.IO.Path.ChangeExtension(sFilePath, extension)
        If Buffer Is Nothing Then
            Return Nothing
        Else
            IO.File.WriteAllBytes(sFilePath, Buffer)
            Return sFilePath
        End If
    End Function

    Public Sub OpenPDFFile(sFilePath)
        ' Start opens the path with its associated program. WaitForExit blocks the caller until
        ' that process ends, and only then is the temporary file removed; a failed delete, such as
        ' for a file still in use, is ignored.
        Using p As New Process()
            p.StartInfo = New ProcessStartInfo(sFilePath)
            p.Start()
            p.WaitForExit()
            Try
                IO.File.Delete(sFilePath)
            Catch

            End Try

        End Using


    End Sub

    Public Function savefilestoDB(ByVal Description As String, ByVal Selectedfilename As String)

        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            ' Deleting any row with the same key before inserting keeps one stored file per
            ' assessee, year and description.
            StrSql = "Delete From SaveFiles Where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description ;"

            Using cmdDelete As New SqlClient.SqlCommand(StrSql, cnTPIT)
                cmdDelete.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                cmdDelete.Parameters.AddWithValue("@AY", strAY.ToUpper)
                cmdDelete.Parameters.AddWithValue("@Description", Description.ToString)
                cmdDelete.ExecuteNonQuery()
            End Using

            ' The file is read after the delete, so if reading fails the earlier stored copy is
            ' already gone.
            Dim Buffer1 As Byte() = ConvertFileToByte(Selectedfilename)

            ' The connection is reopened only if it is closed, and it is left open afterwards.
            ' Both branches return True, and any database error propagates to the caller.
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()

            StrSql = "Insert into [SaveFiles] (AssesseeNo,AY,Description,SavedFile) values (@AssesseeNo,@AY,@Description,@SavedFile)"
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnTPIT)

            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmd.Parameters.AddWithValue("@AY", strAY.ToUpper)
            cmd.Parameters.AddWithValue("@Description", Description)
            cmd.Parameters.AddWithValue("@SavedFile", Buffer1)
            cmd.ExecuteNonQuery()

            Return True
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            StrSql = "Delete From SaveFiles Where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description ;"
            Using cmdDelete As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                cmdDelete.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                cmdDelete.Parameters.AddWithValue("@AY", strAY.ToUpper)
                cmdDelete.Parameters.AddWithValue("@Description", Description.ToString)
                cmdDelete.ExecuteNonQuery()
            End Using
            Dim Buffer1 As Byte() = ConvertFileToByte(Selectedfilename)

            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()

            Dim cmd As MySql.Data.MySqlClient.MySqlCommand

            StrSql = "Insert into SaveFiles (AssesseeNo,AY,Description,SavedFile) values (@AssesseeNo,@AY,@Description,@SavedFile)"
            cmd = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmd.Parameters.AddWithValue("@AY", strAY.ToUpper)
            cmd.Parameters.AddWithValue("@Description", Description)
            cmd.Parameters.AddWithValue("@SavedFile", Buffer1)
            cmd.ExecuteNonQuery()

            Return True
        End If


    End Function

    ''' <summary>
    ''' ExecuteScalar gives the first column of the first matching row, or Nothing when no row
    ''' matches; in that case isfileAvailable becomes False and no file is written. isfileAvailable
    ''' starts True and nothing in this class sets it back, so it reflects the most recent miss.
    ''' </summary>
    Public Sub openDBfiles(ByVal Description As String, ByVal [extension] As String)


        Dim R() As Byte

        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Using command As New SqlClient.SqlCommand("Select SavedFile From SaveFiles where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description", cnTPIT)
                command.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                command.Parameters.AddWithValue("@AY", strAY.ToUpper)
                command.Parameters.AddWithValue("@Description", Description.ToString)
                R = CType(command.ExecuteScalar(), Byte())

            End Using
            ' Unlike savefilestoDB, the read path closes the connection after the query.
            cnTPIT.Close()
            If R Is Nothing Then
                isfileAvailable = False
                Return
            Else
                ConvertByteToAnyfile(R, [extension])
            End If
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Using command As New MySql.Data.MySqlClient.MySqlCommand("Select SavedFile From SaveFiles where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description", cnTPITMysql)
                command.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                command.Parameters.AddWithValue("@AY", strAY.ToUpper)
                command.Parameters.AddWithValue("@Description", Description.ToString)
                R = CType(command.ExecuteScalar(), Byte())
            End Using
            cnTPITMysql.Close()
            If R Is Nothing Then
                isfileAvailable = False
                Return
            Else
                ConvertByteToAnyfile(R, [extension])
            End If
        End If


    End Sub

End Class
