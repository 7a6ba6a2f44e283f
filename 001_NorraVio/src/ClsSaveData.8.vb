' Replaces the allowance rows stored in the Sal_17desc table with the contents of three
' spreadsheet grids on an ITR-2 or ITR-3 form. ITRName selects the source form and the shared flag
' blnIsMySql selects the database engine. The existing rows for the assessee number and the shared
' assessment-year value strAY are deleted first, and then one row is inserted for each grid row
' through a single parameterised command. The routine uses shared class state: strsql holds the
' SQL text, RunSql runs the delete, and cnTPIT or cnTPITMysql is opened if needed and left open.
' Each grid's rows carry their own SalType label, so the three groups can share one table.
Imports System.Data.OleDb

Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports VB = Microsoft.VisualBasic

Partial Public Class clsSaveData

    ''' <summary>
    ''' The parameters have no type, so they arrive as Object and are converted with ToString or Val
    ''' where they are used. ITRName is matched against "2" and "3", and any other value matches
    ''' neither case, so nothing is deleted or inserted.
    ''' </summary>
    Public Sub Sal_17Type2020(lnAssNoNew, intEmpId, ITRName)
        ' All three variables are String. Each literal is written unchanged into SalType for one
        ' grid, so every row from the 17(2) grid is stored with SalType "17(2)".
        Dim AllowSal171, AllowSal172, AllowSal173 As String
        AllowSal171 = "17(1)"
        AllowSal172 = "17(2)"
        AllowSal173 = "17(3)"
        Select Case ITRName
            Case "2"
                ' The two branches differ in how AY is escaped in the delete, in the command and
                ' connection types, and, for ITR-2, in where EmployerId comes from.
                If blnIsMySql = False Then
                    ' The delete is built by concatenation. Val turns AssesseeNo into a bare
                    ' number (for example "00123" becomes 123), and single quotes in AY are
                    ' doubled so that O'X stays inside the literal. The filter has no EmployerId
                    ' or SalType, so all three groups for that assessee and year are cleared,
                    ' including rows the user has since removed from the grids.
                    strsql = "Delete from Sal_17desc where AssesseeNo=" & Val(lnAssNoNew.ToString) & " and AY='" & Replace(strAY, "'", "''") & "'"
                    RunSql(strsql)
                    ' One insert text serves every row. Values are bound per row as named
                    ' parameters instead of being concatenated into the SQL.
                    strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)"
                    ' The shared connection is opened only when it is not already open, and this
                    ' method does not close it afterwards.
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    ' One command is created per branch and reused across all three grids. Only
                    ' its parameter set changes between rows.
                    Dim cmd As New SqlClient.SqlCommand(strsql, cnTPIT)
                    ' Column 1 supplies the description and column 2 the amount. With 2 filled
                    ' rows the loop runs for indexes 0 and 1 and makes two inserts. A
                    ' NonEmptyRowCount of 0 gives the range 0 to -1, so the loop body never runs.
                    ' The Int16 counter cannot go past 32767.
                    For Ctr17 As Int16 = 0 To frmITR2_20.sprsal171_Sheet1.NonEmptyRowCount - 1
                        ' AssesseeNo and EmployerId are bound as strings here, so AddWithValue
                        ' infers a string parameter type and the server converts the value to the
                        ' column's type.
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmd.Parameters.AddWithValue("AllowDesc", frmITR2_20.sprsal171_Sheet1.Cells(Ctr17, 1).Text)
                        ' Val returns a Double and stops reading at the first character that is
                        ' not part of a number. For example, "2500.50" gives 2500.5, "1,500" gives
                        ' 1, and empty or non-numeric text gives 0.
                        cmd.Parameters.AddWithValue("AllowAmount", Val(frmITR2_20.sprsal171_Sheet1.Cells(Ctr17, 2).Value))
                        cmd.Parameters.AddWithValue("SalType", AllowSal171)
                        ' Each insert is executed immediately and no transaction covers the delete
                        ' and the inserts. An exception part way through leaves the delete applied
                        ' and keeps only the rows inserted before the failure.
                        cmd.ExecuteNonQuery()
                        ' AddWithValue appends to the collection. Without Clear, the next row
                        ' would add a second set of parameters with the same names instead of
                        ' replacing the values.
                        cmd.Parameters.Clear()
                    Next
                    ' This loop follows the same per-row pattern for the 17(2) grid. Only the
                    ' source sheet and the SalType label differ.
                    For Ctr17 As Int16 = 0 To frmITR2_20.sprSal172_Sheet1.NonEmptyRowCount - 1
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmd.Parameters.AddWithValue("AllowDesc", frmITR2_20.sprSal172_Sheet1.Cells(Ctr17, 1).Text)
                        cmd.Parameters.AddWithValue("AllowAmount", Val(frmITR2_20.sprSal172_Sheet1.Cells(Ctr17, 2).Value))
                        cmd.Parameters.AddWithValue("SalType", AllowSal172)
                        cmd.ExecuteNonQuery()
                        cmd.Parameters.Clear()
                    Next
                    ' The 17(3) grid is handled last, with SalType "17(3)".
                    For Ctr17 As Int16 = 0 To frmITR2_20.sprSal173_Sheet1.NonEmptyRowCount - 1
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmd.Parameters.AddWithValue("AllowDesc", frmITR2_20.sprSal173_Sheet1.Cells(Ctr17, 1).Text)
                        cmd.Parameters.AddWithValue("AllowAmount", Val(frmITR2_20.sprSal173_Sheet1.Cells(Ctr17, 2).Value))
                        cmd.Parameters.AddWithValue("SalType", AllowSal173)
                        cmd.ExecuteNonQuery()
                        cmd.Parameters.Clear()
                    Next

                Else
                    ' MySQL string literals treat a backslash as an escape character, so
                    ' backslashes are doubled as well as single quotes. For example, a\b is sent
                    ' as a\\b.
                    strsql = "Delete from Sal_17desc where AssesseeNo=" & Val(lnAssNoNew.ToString) & " and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "'"
                    RunSql(strsql)
                    strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    ' This MySqlCommand uses the same @-named insert text on cnTPITMysql. The
                    ' connection is opened above if needed and is not closed here.
                    Dim cmdMySQL As New MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    For Ctr17 As Int16 = 0 To frmITR2_20.sprsal171_Sheet1.NonEmptyRowCount - 1
                        cmdMySQL.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdMySQL.Parameters.AddWithValue("AY", strAY)
                        ' In this path EmployerId is read from column 0 of each grid row through
                        ' Val, not from intEmpId, so each row carries its own employer number. An
                        ' empty column 0 stores 0.
                        cmdMySQL.Parameters.AddWithValue("EmployerId", Val(frmITR2_20.sprsal171_Sheet1.Cells(Ctr17, 0).Value))
                        cmdMySQL.Parameters.AddWithValue("AllowDesc", frmITR2_20.sprsal171_Sheet1.Cells(Ctr17, 1).Text)
                        cmdMySQL.Parameters.AddWithValue("AllowAmount", Val(frmITR2_20.sprsal171_Sheet1.Cells(Ctr17, 2).Value))
                        cmdMySQL.Parameters.AddWithValue("SalType", AllowSal171)
                        cmdMySQL.ExecuteNonQuery()
                        cmdMySQL.Parameters.Clear()
                    Next
                    For Ctr17 As Int16 = 0 To frmITR2_20.sprSal172_Sheet1.NonEmptyRowCount - 1
                        cmdMySQL.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdMySQL.Parameters.AddWithValue("AY", strAY)
                        cmdMySQL.Parameters.AddWithValue("EmployerId", Val(frmITR2_20.sprSal172_Sheet1.Cells(Ctr17, 0).Value))
                        cmdMySQL.Parameters.AddWithValue("AllowDesc", frmITR2_20.sprSal172_Sheet1.Cells(Ctr17, 1).Text)
                        cmdMySQL.Parameters.AddWithValue("AllowAmount", Val(frmITR2_20.sprSal172_Sheet1.Cells(Ctr17, 2).Value))
                        cmdMySQL.Parameters.AddWithValue("SalType", AllowSal172)
                        cmdMySQL.ExecuteNonQuery()
                        cmdMySQL.Parameters.Clear()
                    Next
                    For Ctr17 As Int16 = 0 To frmITR2_20.sprSal173_Sheet1.NonEmptyRowCount - 1
                        cmdMySQL.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdMySQL.Parameters.AddWithValue("AY", strAY)
                        cmdMySQL.Parameters.AddWithValue("EmployerId", Val(frmITR2_20.sprSal173_Sheet1.Cells(Ctr17, 0).Value))
                        cmdMySQL.Parameters.AddWithValue("AllowDesc", frmITR2_20.sprSal173_Sheet1.Cells(Ctr17, 1).Text)
                        cmdMySQL.Parameters.AddWithValue("AllowAmount", Val(frmITR2_20.sprSal173_Sheet1.Cells(Ctr17, 2).Value))
                        cmdMySQL.Parameters.AddWithValue("SalType", AllowSal173)
                        cmdMySQL.ExecuteNonQuery()
                        cmdMySQL.Parameters.Clear()
                    Next

                End If

            ' The ITR-3 case repeats the ITR-2 steps but reads the three grids of frmITR3_20.
            Case "3"
                If blnIsMySql = False Then
                    strsql = "Delete from Sal_17desc where AssesseeNo=" & Val(lnAssNoNew.ToString) & " and AY='" & Replace(strAY, "'", "''") & "'"
                    RunSql(strsql)
                    strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)"
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cmd As New SqlClient.SqlCommand(strsql, cnTPIT)
                    ' The same column layout applies as for the ITR-2 grids: column 1 holds the
                    ' description and column 2 the amount.
                    For Ctr17 As Int16 = 0 To frmITR3_20.sprsal171_Sheet1.NonEmptyRowCount - 1
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmd.Parameters.AddWithValue("AllowDesc", frmITR3_20.sprsal171_Sheet1.Cells(Ctr17, 1).Text)
                        cmd.Parameters.AddWithValue("AllowAmount", Val(frmITR3_20.sprsal171_Sheet1.Cells(Ctr17, 2).Value))
                        cmd.Parameters.AddWithValue("SalType", AllowSal171)
                        cmd.ExecuteNonQuery()
                        cmd.Parameters.Clear()
                    Next
                    For Ctr17 As Int16 = 0 To frmITR3_20.sprSal172_Sheet1.NonEmptyRowCount - 1
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmd.Parameters.AddWithValue("AllowDesc", frmITR3_20.sprSal172_Sheet1.Cells(Ctr17, 1).Text)
                        cmd.Parameters.AddWithValue("AllowAmount", Val(frmITR3_20.sprSal172_Sheet1.Cells(Ctr17, 2).Value))
                        cmd.Parameters.AddWithValue("SalType", AllowSal172)
                        cmd.ExecuteNonQuery()
                        cmd.Parameters.Clear()
                    Next
                    For Ctr17 As Int16 = 0 To frmITR3_20.sprSal173_Sheet1.NonEmptyRowCount - 1
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmd.Parameters.AddWithValue("AllowDesc", frmITR3_20.sprSal173_Sheet1.Cells(Ctr17, 1).Text)
                        cmd.Parameters.AddWithValue("AllowAmount", Val(frmITR3_20.sprSal173_Sheet1.Cells(Ctr17, 2).Value))
                        cmd.Parameters.AddWithValue("SalType", AllowSal173)
                        cmd.ExecuteNonQuery()
                        cmd.Parameters.Clear()
                    Next

                Else
                    ' AY is escaped for MySQL in the same way as in the ITR-2 MySQL delete.
                    strsql = "Delete from Sal_17desc where AssesseeNo=" & Val(lnAssNoNew.ToString) & " and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "'"
                    RunSql(strsql)
                    strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmdMySQL As New MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    For Ctr17 As Int16 = 0 To frmITR3_20.sprsal171_Sheet1.NonEmptyRowCount - 1
                        cmdMySQL.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdMySQL.Parameters.AddWithValue("AY", strAY)
                        ' Unlike the ITR-2 MySQL path, EmployerId here is intEmpId for every row,
                        ' matching the SQL Server paths.
                        cmdMySQL.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdMySQL.Parameters.AddWithValue("AllowDesc", frmITR3_20.sprsal171_Sheet1.Cells(Ctr17, 1).Text)
                        cmdMySQL.Parameters.AddWithValue("AllowAmount", Val(frmITR3_20.sprsal171_Sheet1.Cells(Ctr17, 2).Value))
                        cmdMySQL.Parameters.AddWithValue("SalType", AllowSal171)
                        cmdMySQL.ExecuteNonQuery()
                        cmdMySQL.Parameters.Clear()
                    Next
                    For Ctr17 As Int16 = 0 To frmITR3_20.sprSal172_Sheet1.NonEmptyRowCount - 1
                        cmdMySQL.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdMySQL.Parameters.AddWithValue("AY", strAY)
                        cmdMySQL.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdMySQL.Parameters.AddWithValue("AllowDesc", frmITR3_20.sprSal172_Sheet1.Cells(Ctr17, 1).Text)
                        cmdMySQL.Parameters.AddWithValue("AllowAmount", Val(frmITR3_20.sprSal172_Sheet1.Cells(Ctr17, 2).Value))
                        cmdMySQL.Parameters.AddWithValue("SalType", AllowSal172)
                        cmdMySQL.ExecuteNonQuery()
                        cmdMySQL.Parameters.Clear()
                    Next
                    For Ctr17 As Int16 = 0 To frmITR3_20.sprSal173_Sheet1.NonEmptyRowCount - 1
                        cmdMySQL.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdMySQL.Parameters.AddWithValue("AY", strAY)
                        cmdMySQL.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdMySQL.Parameters.AddWithValue("AllowDesc", frmITR3_20.sprSal173_Sheet1.Cells(Ctr17, 1).Text)
                        cmdMySQL.Parameters.AddWithValue("AllowAmount", Val(frmITR3_20.sprSal173_Sheet1.Cells(Ctr17, 2).Value))
                        cmdMySQL.Parameters.AddWithValue("SalType", AllowSal173)
                        cmdMySQL.ExecuteNonQuery()
                        cmdMySQL.Parameters.Clear()
                    Next

                End If

        End Select

    End Sub


End Class
