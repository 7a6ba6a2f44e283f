' Imports a filed-return record passed in as a key/value XML file beside the executable: it reads
' the keys, deletes the file, replaces the matching rows in the ReturnFile and ReturnInfo tables,
' then moves a downloaded acknowledgement file into the e-Return Ack folder under DBPath. Because
' the XML is deleted right after loading, a second call finds nothing and does no work.
Imports System.IO
Public Class clsReturnFile
    Sub ReadFile(ByVal strFileNo As String)
        Dim intAssNo As Long
        Dim strAY As String = ""
        Dim strFilledOn As String = ""
        Dim strITRtype As String = ""
        Dim strTaxpayerType As String = ""
        Dim strRetSec As String = ""
        Dim strAckNo As String = ""

        Dim strStatus As String = ""

        Dim dtFiles As New DataSet
        Dim dtRow As DataTable
        Dim strName As String = Application.StartupPath

        ' Dir returns an empty string when the file does not exist, so the whole import is
        ' skipped.
        If Dir(strName & "\ReturnFileDetails.xml") <> "" Then
            Dim Filename As String = strName & "\ReturnFileDetails.xml"
            dtFiles.ReadXml(Filename)
            dtRow = dtFiles.Tables(0)
            ' The file is deleted before any row is processed; if a later step fails, the data is
            ' not read again on the next call.
            dtFiles = Nothing
            IO.File.Delete(strName & "\ReturnFileDetails.xml")

            Dim intCnt As Int16

            ' Each row carries a KeyName and a KeyValue column; unknown keys are ignored, and a
            ' repeated key keeps its last value.
            For intCnt = 0 To dtRow.Rows.Count - 1
                Select Case dtRow.Rows(intCnt)("KeyName").ToString
                    Case "AssesseeNo"
                        ' Val turns a non-numeric value into 0, which makes the check below skip
                        ' the database update.
                        intAssNo = Val(dtRow.Rows(intCnt)("KeyValue").ToString)
                    Case "AY"
                        strAY = dtRow.Rows(intCnt)("KeyValue").ToString
                    Case "FilledOn"
                        strFilledOn = dtRow.Rows(intCnt)("KeyValue").ToString
                    Case "ITR"
                        strITRtype = dtRow.Rows(intCnt)("KeyValue").ToString
                    Case "Type"
                        strTaxpayerType = dtRow.Rows(intCnt)("KeyValue").ToString
                    Case "AckNo"
                        strAckNo = dtRow.Rows(intCnt)("KeyValue").ToString
                    Case "status"
                        strStatus = dtRow.Rows(intCnt)("KeyValue").ToString
                    Case "RetSec"
                        strRetSec = dtRow.Rows(intCnt)("KeyValue").ToString
                End Select

            Next

            ' Both tables are updated by delete-then-insert, so importing the same assessee and
            ' year again replaces the rows rather than duplicating them; quotes are doubled in the
            ' concatenated SQL.
            If intAssNo > 0 And strAY.Trim <> "" Then
                Dim strAYSql As String = strAY.Replace("'", "''")
                strsql = "Delete from ReturnFile where AssesseeNo=" & intAssNo.ToString & " and AY='" & strAYSql & "'"
                Connect.RunSql(strsql)
                strsql = "insert into ReturnFile values(" & intAssNo.ToString & ",'" & strAYSql & "','e-Return Filed')"
                Connect.RunSql(strsql)

                strsql = "Delete from ReturnInfo where AssesseeNo=" & intAssNo.ToString & " and AY='" & strAYSql & "' and ITR='" & strITRtype.Replace("'", "''") & "' and Type='" & strTaxpayerType.Replace("'", "''") & "'"
                Connect.RunSql(strsql)
                ' The parameterised insert runs on cnTPIT directly, so the connection is opened
                ' here if needed and closed afterwards.
                If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                strsql = "Insert Into ReturnInfo (AssesseeNo,AY,FilledOn,ITR,Type,AckNo,status,RetFileSec)values(@AssesseeNo,@AY,@FilledOn,@ITR,@Type,@AckNo,@status,@RetFileSec)"
                Dim xcmd As New SqlClient.SqlCommand(strsql, TPITRMod1.cnTPIT)
                xcmd.Parameters.AddWithValue("@AssesseeNo", intAssNo.ToString)
                xcmd.Parameters.AddWithValue("@AY", strAY)
                xcmd.Parameters.AddWithValue("@FilledOn", strFilledOn)
                xcmd.Parameters.AddWithValue("@ITR", strITRtype)
                xcmd.Parameters.AddWithValue("@Type", strTaxpayerType)
                xcmd.Parameters.AddWithValue("@AckNo", strAckNo)
                xcmd.Parameters.AddWithValue("@status", strStatus)
                xcmd.Parameters.AddWithValue("@RetFileSec", strRetSec)
                xcmd.ExecuteNonQuery()
                cnTPIT.Close()
            End If

            If Not Directory.Exists(Application.StartupPath + "\ReturnAck") Then
                Directory.CreateDirectory(Application.StartupPath + "\ReturnAck")
            End If


            Dim FavoritesPath As String
            Dim FolderPath As String

            FavoritesPath = Environment.GetFolderPath(Environment.SpecialFolder.Favorites) 'goes to 'favorites' folder, unless user changed it elsewhere

            FolderPath = FavoritesPath.Replace("Favorites", "Downloads") 'goes to default Downloads folder
            If File.Exists(FolderPath) Then
                ' The target name is built from the module-level assessee number and year, not
                ' from the values read from the XML, plus strFileNo.
                Dim destPath As String = Trim(DBPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & TPITRMod1.strAY.ToString & " " & Trim(strFileNo.ToString)) + ".pdf"
                File.Move(FolderPath, destPath)

                If System.IO.File.Exists(FolderPath) Then
                    System.Threading.Thread.Sleep(1000)
                    File.Delete(FolderPath)
                End If

            End If

        End If

    End Sub


End Class
