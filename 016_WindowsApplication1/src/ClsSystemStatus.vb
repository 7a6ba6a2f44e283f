' Stores files as binary blobs keyed by assessee and assessment year, runs ad hoc SQL, and
' declares a holder for special-rate income and tax figures. savefilestoDB picks SQL Server or
' MySQL from blnIsMySql, removes any existing SaveFiles row with the same key, reads the file
' through ConvertFileToByte and inserts the bytes. RunSql executes a statement on the shared
' connection of the chosen provider and closes that connection afterwards. Later users must
' therefore reopen it, as savefilestoDB does.
Imports System.IO

Public Class clsSaveXMLtoDB
    Public sFilePath As String
    Public isfileAvailable As Boolean = True
    ''' <summary>
    ''' Scratch holder for the statement text built by savefilestoDB; the shared RunSql does not use
    ''' it.
    ''' </summary>
    Public StrSql As String
    ''' <summary>
    ''' Deleting and then inserting keeps at most one file per AssesseeNo, upper-cased AY and
    ''' Description; AY is upper-cased in both statements, so abc and ABC count as one key. If the
    ''' file cannot be read, the old row is already gone and nothing replaces it. Returns True once
    ''' both statements have run.
    ''' </summary>
    Public Function savefilestoDB(ByVal Description As String, ByVal Selectedfilename As String, ByVal xmAssesseeNo As Integer, ByVal xmlAY As String)
        If blnIsMySql = False Then
            If (cnTPIT.State <> ConnectionState.Open) Then cnTPIT.Open()

            StrSql = "Delete From SaveFiles Where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description ;"
            Dim cmdDelete As New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmdDelete.Parameters.AddWithValue("@AssesseeNo", xmAssesseeNo.ToString)
            cmdDelete.Parameters.AddWithValue("@AY", xmlAY.ToUpper)
            cmdDelete.Parameters.AddWithValue("@Description", Description.ToString)
            cmdDelete.ExecuteNonQuery()

            Dim DocPath As Byte() = CType(ConvertFileToByte(Selectedfilename), Byte())

            If (cnTPIT.State <> ConnectionState.Open) Then cnTPIT.Open()
            StrSql = "Insert into [SaveFiles] (AssesseeNo,AY,Description,SavedFile) values (@AssesseeNo,@AY,@Description,@SavedFile)"
            Dim cmdSave As New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmdSave.Parameters.AddWithValue("@AssesseeNo", xmAssesseeNo.ToString)
            cmdSave.Parameters.AddWithValue("@AY", xmlAY.ToUpper)
            cmdSave.Parameters.AddWithValue("@Description", Description)
            cmdSave.Parameters.AddWithValue("@SavedFile", DocPath)
            cmdSave.ExecuteNonQuery()
            Return True

        Else
            If (cnTPITMysql.State <> ConnectionState.Open) Then cnTPITMysql.Open()
            StrSql = "Delete From SaveFiles Where AssesseeNo=@AssesseeNo and AY=@AY and  Description = @Description ;"
            Dim cmdDelete As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmdDelete.Parameters.AddWithValue("@AssesseeNo", xmAssesseeNo.ToString)
            cmdDelete.Parameters.AddWithValue("@AY", xmlAY.ToUpper)
            cmdDelete.Parameters.AddWithValue("@Description", Description.ToString)
            cmdDelete.ExecuteNonQuery()

            Dim DocPath As Byte() = CType(ConvertFileToByte(Selectedfilename), Byte())

            If (cnTPITMysql.State <> ConnectionState.Open) Then cnTPITMysql.Open()
            StrSql = "Insert into SaveFiles (AssesseeNo,AY,Description,SavedFile) values (@AssesseeNo,@AY,@Description,@SavedFile)"
            Dim cmdSave As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmdSave.Parameters.AddWithValue("@AssesseeNo", xmAssesseeNo.ToString)
            cmdSave.Parameters.AddWithValue("@AY", xmlAY.ToUpper)
            cmdSave.Parameters.AddWithValue("@Description", Description)
            cmdSave.Parameters.AddWithValue("@SavedFile", DocPath)
            cmdSave.ExecuteNonQuery()
            Return True
        End If

    End Function

    ''' <summary>
    ''' Reads the whole file into one byte array. The stream length is a Long that is narrowed to
    ''' Integer for ReadBytes, so the file must be under 2 GB. No return type is declared, so
    ''' callers receive Object and cast it.
    ''' </summary>
    Public Function ConvertFileToByte(ByVal filepath As String)
        Dim strm As Stream
        strm = File.OpenRead(filepath)
        Dim Pic() As Byte
        Dim _brCSV = New BinaryReader(strm)
        Pic = _brCSV.ReadBytes(strm.Length)
        strm.Close()
        Return Pic

    End Function
    ''' <summary>
    ''' Any error jumps to L1, whose Resume L0 closes the connection and exits, so failures are
    ''' swallowed and callers get no signal. If the shared connection is not open, it is replaced by
    ''' a new one built from strSqlConnection, whichever provider is in use.
    ''' </summary>
    Public Shared Sub RunSql(ByVal sql As String)
        On Error GoTo L1
        If blnIsMySql = False Then

            Dim Cmd As New SqlClient.SqlCommand
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT = New SqlClient.SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If
            Cmd = New SqlClient.SqlCommand(sql, cnTPIT)

            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
            Cmd = Nothing
        Else
            Dim Cmd As New MySql.Data.MySqlClient.MySqlCommand
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql = New MySql.Data.MySqlClient.MySqlConnection(strSqlConnection)
                cnTPITMysql.Open()
            End If
            Cmd = New MySql.Data.MySqlClient.MySqlCommand(sql, cnTPITMysql)

            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
            Cmd = Nothing
        End If
L0:
        ' Reached on both success and error, so the shared connection is always left closed.
        If blnIsMySql = False Then
            cnTPIT.Close()
        Else
            cnTPITMysql.Close()
        End If
        Exit Sub
L1:
        Resume L0

    End Sub

End Class
''' <summary>
''' Plain holder that pairs an income figure with its tax for each special-rate category;
''' DividendInc and AgriInc carry income only.
''' </summary>
Public Class clsSpecialRateTaxDetails
    Public LtcgWOIndexIncome As Double
    Public LtcgWOIndexTax As Double
    Public LtcgWIndexIncome As Double
    Public LtcgWIndexTax As Double
    Public Ltcg112AIncome As Double
    Public Ltcg112ATax As Double
    Public WinningRecIncome As Double
    Public WinningRecTax As Double
    Public Stcg15Income As Double
    Public Stcg15Tax As Double
    Public Stcg30Income As Double
    Public Stcg30Tax As Double
    Public BBC115Income As Double
    Public BBC115Tax As Double
    Public DividendInc As Double
    Public AgriInc As Double
    Public Stcg20Income As Double
    Public Stcg20Tax As Double
    Public Ltcg125Income As Double
    Public Ltcg125Tax As Double
    Public Ltcg112A125Income As Double
    Public Ltcg112A125Tax As Double
End Class
