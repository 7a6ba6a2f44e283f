' Copies the ITR-3 print tables held in memory into the MySQL table IT_TablePrint.
' SaveITRDetailsMYSQL first deletes the stored rows that match the current assessee number, the AY
' value and the type 'ITR-3'. It then walks a fixed sequence of DataTables and inserts every row
' of each one as a single IT_TablePrint record. Each table supplies AssesseeNo, AY, Description,
' ITRType and a run of numbered value columns (two, three, six or ten), and the matching INSERT
' names exactly those columns. The tables must already be filled and carry those column names
' before the call, and cnTPITMysql is opened on demand and left open afterwards.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    ''' <summary>
    ''' Replaces the saved print rows in one pass: one delete, then inserts table by table in a
    ''' fixed order. The delete and the inserts are not wrapped in a transaction. An exception from
    ''' any insert therefore stops the method with the delete already applied and only the earlier
    ''' rows written. Such an exception can come from a column name a DataTable lacks or from a
    ''' database error. IT_TablePrint columns that a given INSERT does not name get whatever the
    ''' database supplies for them.
    ''' </summary>
    Private Sub SaveITRDetailsMYSQL()
        ' The key comes from intAssesseeNo and strAY, not from the DataTables, and the type is
        ' fixed to 'ITR-3'. Only rows matching all three values are removed, so rows stored under
        ' another AssesseeNo, AY or ITRType survive. Because the delete runs before any insert,
        ' saving the same return twice replaces the stored set instead of duplicating it.
        strsql = "Delete from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ITRType='ITR-3'"
        ' The inserts below do not depend on RunSql having opened cnTPITMysql, because each loop
        ' checks the connection state itself before building its command.
        RunSql(strsql)
        ' Every loop uses the bounds 0 To Rows.Count - 1. A table with 3 rows runs i = 0, 1, 2,
        ' and an empty table gives 0 To -1, so nothing is inserted and the next table follows. The
        ' DataTables are only read here, never changed.
        For i = 0 To dtLTCG_2dDed.Rows.Count - 1
            ' The SQL text is the same on every pass. It is reassigned on each pass because strsql
            ' held the delete statement just before and is reused by every loop.
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            ' The connection is opened only when its state is not Open. It then stays open, so
            ' from the second row onward this check does nothing.
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            ' A new command is built for each row, and its parameters are added fresh each time,
            ' so no value can carry over from the previous row.
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            ' The parameter names leave out the @ used in the SQL, and Connector/NET matches them
            ' to the @-prefixed placeholders. Every value is sent as the cell's ToString text.
            ' Numbers therefore go out in the current culture's format and DBNull cells go out as
            ' empty strings. The MySQL column types decide how that text is converted.
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_2dDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_2dDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_2dDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_2dDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_2dDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_2dDed.Rows(i).Item("ITRType").ToString)
            ' ExecuteNonQuery sends this insert at once, one round trip per row, and the
            ' affected-row count it returns is not used.
            cmd.ExecuteNonQuery()
        Next i

        ' Uses the same two-value layout as the loop above. Its inserts are issued only after
        ' every row of dtLTCG_2dDed has been sent.
        For i = 0 To dtLTCG_3dDed.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_3dDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_3dDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_3dDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_3dDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_3dDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_3dDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' AssesseeNo and AY are taken from each row, not from intAssesseeNo and strAY. A row whose
        ' values differ from the delete key is still written, but the delete at the next save will
        ' not remove it.
        For i = 0 To dtLTCG_4dDed.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_4dDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_4dDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_4dDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_4dDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_4dDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_4dDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' Only Description, Col1 and Col2 carry the row's content here. Any further columns the
        ' table holds are not saved by this loop.
        For i = 0 To dtLTCG_5eDed.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_5eDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_5eDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_5eDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_5eDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_5eDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_5eDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' ITRType is read from each row instead of being fixed. Only rows whose value is 'ITR-3'
        ' fall inside the delete that opens the method.
        For i = 0 To dtLTCG_6bDed.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_6bDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_6bDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_6bDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_6bDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_6bDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_6bDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' Each row costs one command object and one round trip. A table of 12 rows makes this loop
        ' issue 12 separate inserts.
        For i = 0 To dtLTCG_7dDed.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_7dDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_7dDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_7dDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_7dDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_7dDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_7dDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' Item("Col2") and the other lookups throw if the table lacks that column name. The save
        ' then halts here, with the earlier tables already written.
        For i = 0 To dtLTCG_8eDed.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_8eDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_8eDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_8eDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_8eDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_8eDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_8eDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' Uses the same two-value layout. Because ToString is applied to each cell, a table whose
        ' Col1/Col2 hold numbers sends them as text, exactly as the string-typed tables do.
        For i = 0 To dtLTCG_10dDed.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_10dDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_10dDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_10dDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_10dDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_10dDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_10dDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' This is the last two-value table before the three-value tables. Its rows are inserted
        ' after all of dtLTCG_10dDed.
        For i = 0 To dtSTCG_6FDed.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_6FDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtSTCG_6FDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtSTCG_6FDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtSTCG_6FDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtSTCG_6FDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtSTCG_6FDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' The layout widens to three value columns. The column list, the placeholder list and the
        ' AddWithValue calls all name Col3, so adding or removing a column means editing all three
        ' together.
        For i = 0 To dtSTCG_LandDed.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_LandDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtSTCG_LandDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtSTCG_LandDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtSTCG_LandDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtSTCG_LandDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("Col3", dtSTCG_LandDed.Rows(i).Item("Col3").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtSTCG_LandDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' The column list spells col3 in lower case. MySQL column names are not case-sensitive, so
        ' it writes the same Col3 column as the loop above.
        For i = 0 To dtLTCG_LandDed.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@col3,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_LandDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_LandDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_LandDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_LandDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_LandDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("Col3", dtLTCG_LandDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_LandDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' Six value columns, Col1 to Col6, are copied from each row along with the key and
        ' description fields.
        For i = 0 To dtLTCG_DeemedInc.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_DeemedInc.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_DeemedInc.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_DeemedInc.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_DeemedInc.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_DeemedInc.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("Col3", dtLTCG_DeemedInc.Rows(i).Item("Col3").ToString)
            cmd.Parameters.AddWithValue("Col4", dtLTCG_DeemedInc.Rows(i).Item("Col4").ToString)
            cmd.Parameters.AddWithValue("Col5", dtLTCG_DeemedInc.Rows(i).Item("Col5").ToString)
            cmd.Parameters.AddWithValue("Col6", dtLTCG_DeemedInc.Rows(i).Item("Col6").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_DeemedInc.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' Uses the same six-column layout as dtLTCG_DeemedInc. Both tables must therefore provide
        ' Col1 to Col6 under those exact names.
        For i = 0 To dtSTCG_DeemedCG.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_DeemedCG.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtSTCG_DeemedCG.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtSTCG_DeemedCG.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtSTCG_DeemedCG.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtSTCG_DeemedCG.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("Col3", dtSTCG_DeemedCG.Rows(i).Item("Col3").ToString)
            cmd.Parameters.AddWithValue("Col4", dtSTCG_DeemedCG.Rows(i).Item("Col4").ToString)
            cmd.Parameters.AddWithValue("Col5", dtSTCG_DeemedCG.Rows(i).Item("Col5").ToString)
            cmd.Parameters.AddWithValue("Col6", dtSTCG_DeemedCG.Rows(i).Item("Col6").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtSTCG_DeemedCG.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' This is the widest layout, ten value columns. Each row must carry Col1 to Col10 or the
        ' first missing name throws.
        For i = 0 To dtLTCG_Land.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_Land.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_Land.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_Land.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_Land.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_Land.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("Col3", dtLTCG_Land.Rows(i).Item("Col3").ToString)
            cmd.Parameters.AddWithValue("Col4", dtLTCG_Land.Rows(i).Item("Col4").ToString)
            cmd.Parameters.AddWithValue("Col5", dtLTCG_Land.Rows(i).Item("Col5").ToString)
            cmd.Parameters.AddWithValue("Col6", dtLTCG_Land.Rows(i).Item("Col6").ToString)
            cmd.Parameters.AddWithValue("Col7", dtLTCG_Land.Rows(i).Item("Col7").ToString)
            cmd.Parameters.AddWithValue("Col8", dtLTCG_Land.Rows(i).Item("Col8").ToString)
            cmd.Parameters.AddWithValue("Col9", dtLTCG_Land.Rows(i).Item("Col9").ToString)
            cmd.Parameters.AddWithValue("Col10", dtLTCG_Land.Rows(i).Item("Col10").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_Land.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' Uses the same ten-column layout as dtLTCG_Land and is inserted right after it.
        For i = 0 To dtSTCG_Land.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_Land.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtSTCG_Land.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtSTCG_Land.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtSTCG_Land.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtSTCG_Land.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("Col3", dtSTCG_Land.Rows(i).Item("Col3").ToString)
            cmd.Parameters.AddWithValue("Col4", dtSTCG_Land.Rows(i).Item("Col4").ToString)
            cmd.Parameters.AddWithValue("Col5", dtSTCG_Land.Rows(i).Item("Col5").ToString)
            cmd.Parameters.AddWithValue("Col6", dtSTCG_Land.Rows(i).Item("Col6").ToString)
            cmd.Parameters.AddWithValue("Col7", dtSTCG_Land.Rows(i).Item("Col7").ToString)
            cmd.Parameters.AddWithValue("Col8", dtSTCG_Land.Rows(i).Item("Col8").ToString)
            cmd.Parameters.AddWithValue("Col9", dtSTCG_Land.Rows(i).Item("Col9").ToString)
            cmd.Parameters.AddWithValue("Col10", dtSTCG_Land.Rows(i).Item("Col10").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtSTCG_Land.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' The P&L tables start here and return to the two-value layout with Col1 and Col2.
        For i = 0 To dtPL_TR_OOR.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtPL_TR_OOR.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtPL_TR_OOR.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtPL_TR_OOR.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtPL_TR_OOR.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtPL_TR_OOR.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtPL_TR_OOR.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' Uses the two-value layout. An empty dtPL_TR_ODE adds nothing and moves straight on to
        ' dtPL_AOI.
        For i = 0 To dtPL_TR_ODE.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtPL_TR_ODE.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtPL_TR_ODE.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtPL_TR_ODE.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtPL_TR_ODE.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtPL_TR_ODE.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtPL_TR_ODE.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' Uses the two-value layout. Every field, including AssesseeNo, passes through ToString
        ' before it is bound.
        For i = 0 To dtPL_AOI.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtPL_AOI.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtPL_AOI.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtPL_AOI.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtPL_AOI.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtPL_AOI.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtPL_AOI.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' Uses the two-value layout. Rows are sent in the table's current row order, index 0
        ' first.
        For i = 0 To dtPL_OthEx.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtPL_OthEx.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtPL_OthEx.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtPL_OthEx.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtPL_OthEx.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtPL_OthEx.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtPL_OthEx.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' Uses the two-value layout. This loop runs even if earlier tables were empty, because no
        ' loop depends on another.
        For i = 0 To dtPL_BadD.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtPL_BadD.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtPL_BadD.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtPL_BadD.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtPL_BadD.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtPL_BadD.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtPL_BadD.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' This is the last two-value table. The remaining two tables use the ten-column layout.
        For i = 0 To dtBP_Exempt.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtBP_Exempt.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtBP_Exempt.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtBP_Exempt.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtBP_Exempt.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtBP_Exempt.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtBP_Exempt.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' Uses the ten-column layout. dtPL_OthBadD must provide Col1 to Col10 even if some of them
        ' are blank, because every lookup is unconditional.
        For i = 0 To dtPL_OthBadD.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtPL_OthBadD.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtPL_OthBadD.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtPL_OthBadD.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtPL_OthBadD.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtPL_OthBadD.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("Col3", dtPL_OthBadD.Rows(i).Item("Col3").ToString)
            cmd.Parameters.AddWithValue("Col4", dtPL_OthBadD.Rows(i).Item("Col4").ToString)
            cmd.Parameters.AddWithValue("Col5", dtPL_OthBadD.Rows(i).Item("Col5").ToString)
            cmd.Parameters.AddWithValue("Col6", dtPL_OthBadD.Rows(i).Item("Col6").ToString)
            cmd.Parameters.AddWithValue("Col7", dtPL_OthBadD.Rows(i).Item("Col7").ToString)
            cmd.Parameters.AddWithValue("Col8", dtPL_OthBadD.Rows(i).Item("Col8").ToString)
            cmd.Parameters.AddWithValue("Col9", dtPL_OthBadD.Rows(i).Item("Col9").ToString)
            cmd.Parameters.AddWithValue("Col10", dtPL_OthBadD.Rows(i).Item("Col10").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtPL_OthBadD.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next i

        ' This is the final table, using the ten-column layout. Once it finishes, every listed
        ' table has been written.
        For i = 0 To dtPL_44AE.Rows.Count - 1
            strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", dtPL_44AE.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtPL_44AE.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtPL_44AE.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtPL_44AE.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtPL_44AE.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("Col3", dtPL_44AE.Rows(i).Item("Col3").ToString)
            cmd.Parameters.AddWithValue("Col4", dtPL_44AE.Rows(i).Item("Col4").ToString)
            cmd.Parameters.AddWithValue("Col5", dtPL_44AE.Rows(i).Item("Col5").ToString)
            cmd.Parameters.AddWithValue("Col6", dtPL_44AE.Rows(i).Item("Col6").ToString)
            cmd.Parameters.AddWithValue("Col7", dtPL_44AE.Rows(i).Item("Col7").ToString)
            cmd.Parameters.AddWithValue("Col8", dtPL_44AE.Rows(i).Item("Col8").ToString)
            cmd.Parameters.AddWithValue("Col9", dtPL_44AE.Rows(i).Item("Col9").ToString)
            cmd.Parameters.AddWithValue("Col10", dtPL_44AE.Rows(i).Item("Col10").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtPL_44AE.Rows(i).Item("ITRType").ToString)
            ' No transaction is started here, so under MySQL's default autocommit each insert
            ' takes effect as soon as it runs. The method returns with cnTPITMysql still open.
            cmd.ExecuteNonQuery()
        Next i

    End Sub

#End Region


End Class
