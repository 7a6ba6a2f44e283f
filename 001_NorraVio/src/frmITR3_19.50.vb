' Rebuilds one assessee's rows in the IT_TablePrint table from data already held in memory by the
' form. The method first deletes the rows that match the form's current assessee number, the value
' in strAY and the ITRType value "ITR-3". It then walks a fixed sequence of DataTables and inserts
' each of their rows with its own parameterized command, so the rows are added in the order the
' loops appear. The method uses form-level state that it does not set up itself: strsql, the
' connection cnTPIT, intAssesseeNo, strAY and every table read below, which must already be filled
' before the call.
Imports System.Data.SqlClient

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs as a single delete-then-append pass with no transaction and no error handling. If any
    ''' statement throws, the exception leaves the method, and the delete and every insert already
    ''' executed stay in the database. A caller that retries after a failure therefore starts again
    ''' from the delete, which clears the partial output. This holds only as long as the inserted
    ''' rows carry the same AssesseeNo, AY and ITRType values that the delete filters on.
    ''' </summary>
    Private Sub SaveITRDetailsSQL()
        '-------------Save Records to Table : IT_TablePrint----------------
        strsql = "Delete from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and ITRType='" & "ITR-3" & "'"
        ' Must run before the inserts. The loops only ever add rows, so without this delete,
        ' saving twice would leave two copies of every row for the same assessee.
        RunSql(strsql)
        '-------------05. Schedule CG----------------
        For i = 0 To dtLTCG_2dDed.Rows.Count - 1
            ' strsql is a shared field that is reassigned with identical text on every pass. After
            ' the method returns, it holds the text of the last insert that ran. If no table had
            ' rows, it still holds the delete statement.
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            ' The connection is opened only when it is not already open. In practice this means it
            ' is opened on the first inserted row at most, and it stays open for every later loop.
            ' Nothing in this method closes it.
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            ' A fresh command is built for each row. Its Parameters collection therefore starts
            ' empty, and adding the same parameter names again cannot collide with the previous
            ' row's values.
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            ' Each cell is converted with ToString before it is bound, so every parameter is sent
            ' as a string. A DBNull cell becomes an empty string, not a database NULL. If a target
            ' column is not a character type, the server has to convert the string, and a value it
            ' cannot convert makes ExecuteNonQuery throw.
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_2dDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_2dDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_2dDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_2dDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_2dDed.Rows(i).Item("Col2").ToString)
            ' ITRType is copied from the row, not from the fixed value used in the delete. What
            ' the next save can clear depends on the value the source table put in this column.
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_2dDed.Rows(i).Item("ITRType").ToString)
            ' Each insert commits on its own as soon as it executes. A failure on one row stops
            ' the whole method, and the rows inserted before it remain.
            cmd.ExecuteNonQuery()
        Next
        ' Same two-column layout as the previous loop. These rows are appended after the previous
        ' table's rows because the loops run strictly in sequence.
        For i = 0 To dtLTCG_3dDed.Rows.Count - 1
            ' The statement text and the parameter names must match. Every placeholder listed in
            ' the values clause needs a parameter of the same name below, otherwise the command
            ' fails when it executes.
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_3dDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_3dDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_3dDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_3dDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_3dDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_3dDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Item looks each column up by name. If the table lacks any of AssesseeNo, AY,
        ' Description, Col1, Col2 or ITRType, an ArgumentException is raised before this row's
        ' insert runs.
        For i = 0 To dtLTCG_4dDed.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_4dDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_4dDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_4dDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_4dDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_4dDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_4dDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Another two-column table with the same structure as the loops above. Only Description,
        ' Col1 and Col2 carry content, apart from the three key columns.
        For i = 0 To dtLTCG_5eDed.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            ' As in every loop, this check costs nothing once an earlier row has opened the
            ' connection. It only matters when all earlier tables were empty.
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_5eDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_5eDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_5eDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_5eDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_5eDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_5eDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Two-column rows. The table columns that are not named in the insert receive whatever
        ' default IT_TablePrint defines for them.
        For i = 0 To dtLTCG_6bDed.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_6bDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_6bDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_6bDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_6bDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_6bDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_6bDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Same two-column pattern. Because each row gets a separate round trip to the server, a
        ' table with n rows costs n commands.
        For i = 0 To dtLTCG_7dDed.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_7dDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_7dDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_7dDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_7dDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_7dDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_7dDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Two-column rows. AssesseeNo and AY come from the row itself, so the table must carry the
        ' same key values as intAssesseeNo and strAY for the next delete to find these rows.
        For i = 0 To dtLTCG_8eDed.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_8eDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_8eDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_8eDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_8eDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_8eDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_8eDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' The last of the two-column tables in this run. The next two loops widen the layout to
        ' three columns.
        For i = 0 To dtLTCG_10dDed.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_10dDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_10dDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_10dDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_10dDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_10dDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_10dDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' This table has the same shape as the tables above, even though it is named differently.
        For i = 0 To dtSTCG_6FDed.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_6FDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtSTCG_6FDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtSTCG_6FDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtSTCG_6FDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtSTCG_6FDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtSTCG_6FDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Three-column variant: Col3 is added to both the column list and the values clause. The
        ' source table must therefore provide a Col3 column as well.
        For i = 0 To dtSTCG_LandDed.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            ' A new command per row here too; the three-column statement text is rebuilt on each
            ' pass just like the two-column text.
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_LandDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtSTCG_LandDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtSTCG_LandDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtSTCG_LandDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtSTCG_LandDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("Col3", dtSTCG_LandDed.Rows(i).Item("Col3").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtSTCG_LandDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Also a three-column insert. Its column list spells the column col3, which SQL Server
        ' resolves under the database's collation rules.
        For i = 0 To dtLTCG_LandDed.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,col3,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@col3,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_LandDed.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtLTCG_LandDed.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtLTCG_LandDed.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtLTCG_LandDed.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtLTCG_LandDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("Col3", dtLTCG_LandDed.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtLTCG_LandDed.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next


        ' Six-column layout: Col1 to Col6 are all copied. Columns above Col6 are left to their
        ' defaults.
        For i = 0 To dtLTCG_DeemedInc.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            ' Every value is again converted to text before binding, so a numeric amount arrives
            ' in its ToString form under the current culture.
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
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
        Next
        ' Same six-column layout as the previous loop. Its rows follow that loop's rows in
        ' insertion order.
        For i = 0 To dtSTCG_DeemedCG.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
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
        Next

        ' Widest layout, with ten value columns from Col1 to Col10. A source table missing any of
        ' them throws at the first row, before anything from this table is inserted.
        For i = 0 To dtLTCG_Land.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            ' The command is built on cnTPIT, which the check just above guarantees is open.
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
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
        Next
        ' Same ten-column layout as the previous loop. Every row of this table is written after
        ' the previous table's rows.
        For i = 0 To dtSTCG_Land.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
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
        Next

        '-------------06. Profit & Gains of Business & Profession----------------
        For i = 0 To dtPL_TR_OOR.Rows.Count - 1
            ' First of the two-column tables in this section. These rows are appended to the same
            ' assessee's output that the earlier loops have already written.
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            ' The connection and statement shape are the same as in every two-column loop above;
            ' only the source table changes.
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtPL_TR_OOR.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtPL_TR_OOR.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtPL_TR_OOR.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtPL_TR_OOR.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtPL_TR_OOR.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtPL_TR_OOR.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Two-column rows from another table in the same section, following on from the previous
        ' loop's rows.
        For i = 0 To dtPL_TR_ODE.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtPL_TR_ODE.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtPL_TR_ODE.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtPL_TR_ODE.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtPL_TR_ODE.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtPL_TR_ODE.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtPL_TR_ODE.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Two-column rows. When this table is empty, its loop is skipped and nothing else changes.
        For i = 0 To dtPL_AOI.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtPL_AOI.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtPL_AOI.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtPL_AOI.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtPL_AOI.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtPL_AOI.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtPL_AOI.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Two-column rows. Text in Description is passed as a parameter, so quotes inside it need
        ' no escaping, unlike strAY in the delete.
        For i = 0 To dtPL_OthEx.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtPL_OthEx.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtPL_OthEx.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtPL_OthEx.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtPL_OthEx.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtPL_OthEx.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtPL_OthEx.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Two-column rows, converted and bound exactly as in the loops before.
        For i = 0 To dtPL_BadD.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtPL_BadD.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtPL_BadD.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtPL_BadD.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtPL_BadD.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtPL_BadD.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtPL_BadD.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Two-column rows. This is the last table in the section that uses the narrow layout.
        For i = 0 To dtBP_Exempt.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", dtBP_Exempt.Rows(i).Item("AssesseeNo").ToString)
            cmd.Parameters.AddWithValue("AY", dtBP_Exempt.Rows(i).Item("AY").ToString)
            cmd.Parameters.AddWithValue("Description", dtBP_Exempt.Rows(i).Item("Description").ToString)
            cmd.Parameters.AddWithValue("Col1", dtBP_Exempt.Rows(i).Item("Col1").ToString)
            cmd.Parameters.AddWithValue("Col2", dtBP_Exempt.Rows(i).Item("Col2").ToString)
            cmd.Parameters.AddWithValue("ITRType", dtBP_Exempt.Rows(i).Item("ITRType").ToString)
            cmd.ExecuteNonQuery()
        Next
        ' Ten-column layout inside this section. The source table must define Col1 through Col10
        ' or the first row throws.
        For i = 0 To dtPL_OthBadD.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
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
        Next

        ' Final loop, also ten columns wide. After it finishes, the method returns with cnTPIT
        ' still open and strsql holding this insert's text if any row was written.
        For i = 0 To dtPL_44AE.Rows.Count - 1
            strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) " & _
                        "values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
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
            ' This is the last statement of the save. Rows for any table not listed above are not
            ' written by this method.
            cmd.ExecuteNonQuery()
        Next

    End Sub
End Class
