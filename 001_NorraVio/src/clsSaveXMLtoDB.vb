' Stores files as binary rows in a SaveFiles table keyed by assessee number, assessment year and
' description, and restores them to temporary files. blnIsMySql chooses between the SQL Server
' connection and the MySQL connection. The key values come from intAssesseeNo and strAY, which are
' not parameters. OpenDBfiles leaves the restored file's path in sFilePath and clears
' isfileAvailable when no row is found. OpenPDFFile opens a given path with its associated program
' and deletes it after that program exits.
Imports System
Imports System.Data.SqlClient
Public Class clsSaveXMLtoDB
    ''' <summary>
    ''' Path of the last temporary file made by ConvertByteToAnyfile.
    ''' </summary>
    Public sFilePath As String
    ''' <summary>
    ''' Starts True and only ever changes to False here, so once a lookup finds nothing the flag
    ''' stays False for this instance.
    ''' </summary>
    Public isfileAvailable As Boolean = True

    ''' <summary>
    ''' Reads the whole file into memory. The Long length is narrowed to Integer for ReadBytes.
    ''' </summary>
    Public Function ConvertFileToByte(ByVal filepath As String)
        Dim str As System.IO.Stream
        Dim Imagedata As Byte()

        str = IO.File.OpenRead(filepath)
        Dim brs As New IO.BinaryReader(str)
        Imagedata = brs.ReadBytes(str.Length)
        str.Close()

        Return Imagedata
    End Function
    ''' <summary>
    ''' GetTempFileName creates an empty file, which is then renamed with the requested extension:
    ''' "tmp1A2B.tmp" with "pdf" becomes "tmp1A2B.pdf". With a Nothing buffer the empty renamed file
    ''' still exists and sFilePath still points at it, but Nothing is returned.
    ''' </summary>
    Public Function ConvertByteToAnyfile(ByVal Buffer As Byte(), ByVal extension As String)
        sFilePath = IO.Path.GetTempFileName
        IO.File.Move(sFilePath, IO.Path.ChangeExtension(sFilePath, extension))
        sFilePath = IO.Path.ChangeExtension(sFilePath, extension)
        If Buffer Is Nothing Then
            Return Nothing
        Else
            IO.File.WriteAllBytes(sFilePath, Buffer)
            Return sFilePath
        End If
    End Function
    ''' <summary>
    ''' Blocks until the launched program exits, then tries to delete the file and ignores any
    ''' failure, such as the file still being locked.
    ''' </summary>
    Public Sub OpenPDFFile(ByVal sFilePath)

        Using ppss As New Process()
            ' A ProcessStartInfo built from a bare file path opens the file with the program
            ' associated with its extension.
            ppss.StartInfo = New ProcessStartInfo(sFilePath)
            ppss.Start()
            ppss.WaitForExit()
            Try
                IO.File.Delete(sFilePath)
            Catch
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Replaces the stored file for the current assessee, year and description. The delete runs
    ''' first, so a save leaves only the new row for that key. The method returns True on success,
    ''' and exceptions propagate because there is no error handling. The connection is left open
    ''' afterwards.
    ''' </summary>
    Public Function savefilestoDB(ByVal Description As String, ByVal Selectedfilename As String)
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            strsql = "Delete From SaveFiles Where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description ;"
            Using delComm As New SqlCommand(strsql, cnTPIT)
                delComm.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                ' Upper-casing the year here and in OpenDBfiles keeps saves and lookups matching.
                delComm.Parameters.AddWithValue("@AY", strAY.ToUpper)
                delComm.Parameters.AddWithValue("@Description", Description.ToString)
                delComm.ExecuteNonQuery()
            End Using

            Dim imagebytes As Byte()
            ' The file is read after the delete, so a missing file throws with the old row already
            ' gone.
            imagebytes = ConvertFileToByte(Selectedfilename)

            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            strsql = "Insert into [SaveFiles] (AssesseeNo,AY,Description,SavedFile) values (@AssesseeNo,@AY,@Description,@SavedFile)"
            Dim comm As New SqlCommand(strsql, cnTPIT)
            comm.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            comm.Parameters.AddWithValue("@AY", strAY.ToUpper)
            comm.Parameters.AddWithValue("@Description", Description)
            comm.Parameters.AddWithValue("@SavedFile", imagebytes)

            comm.ExecuteNonQuery()

            Return True
        Else
            ' MySQL path: the same delete-then-insert against cnTPITMysql, with the table name
            ' unbracketed.
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            strsql = "Delete From SaveFiles Where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description ;"
            Using delComm As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                delComm.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                delComm.Parameters.AddWithValue("@AY", strAY.ToUpper)
                delComm.Parameters.AddWithValue("@Description", Description.ToString)
                delComm.ExecuteNonQuery()
            End Using

            Dim imagebytes As Byte()

            imagebytes = ConvertFileToByte(Selectedfilename)

            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            strsql = "Insert into SaveFiles (AssesseeNo,AY,Description,SavedFile) values (@AssesseeNo,@AY,@Description,@SavedFile)"
            Dim comm As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
            comm.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            comm.Parameters.AddWithValue("@AY", strAY.ToUpper)
            comm.Parameters.AddWithValue("@Description", Description)
            comm.Parameters.AddWithValue("@SavedFile", imagebytes)

            comm.ExecuteNonQuery()

            Return True
        End If
    End Function

    ''' <summary>
    ''' Fetches the stored bytes for the current assessee, year and description and writes them to a
    ''' temp file with the given extension, leaving its path in sFilePath. Unlike the save, it
    ''' closes the connection when done.
    ''' </summary>
    Public Sub OpenDBfiles(ByVal Description As String, ByVal extension As String)
        Dim imageasbytes As Byte()
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()

            Using Comm As New SqlCommand("Select Top 1 SavedFile From SaveFiles where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description", cnTPIT)
                Comm.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                Comm.Parameters.AddWithValue("@AY", strAY.ToUpper)
                Comm.Parameters.AddWithValue("@Description", Description.ToString)
                ' ExecuteScalar returns Nothing when no row matches, which the check below uses. A
                ' row with a NULL SavedFile returns DBNull, and DirectCast throws on that.
                imageasbytes = DirectCast(Comm.ExecuteScalar(), Byte())
            End Using
            cnTPIT.Close()

            If imageasbytes Is Nothing Then
                isfileAvailable = False
            Else
                ConvertByteToAnyfile(imageasbytes, extension)
            End If
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()

            ' No row limit here, but ExecuteScalar still takes only the first column of the first
            ' row.
            Using Comm As New MySql.Data.MySqlClient.MySqlCommand("Select SavedFile From SaveFiles where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description", cnTPITMysql)
                Comm.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                Comm.Parameters.AddWithValue("@AY", strAY.ToUpper)
                Comm.Parameters.AddWithValue("@Description", Description.ToString)
                imageasbytes = DirectCast(Comm.ExecuteScalar(), Byte())
            End Using
            cnTPITMysql.Close()

            If imageasbytes Is Nothing Then
                isfileAvailable = False
            Else
                ConvertByteToAnyfile(imageasbytes, extension)
            End If

        End If

    End Sub

End Class
