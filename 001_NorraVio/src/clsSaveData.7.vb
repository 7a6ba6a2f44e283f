' Saves an assessee's salary allowance breakdown for one employer into the Sal_17desc table. The
' rows come from three spreadsheet sheets on either the ITR2 or the ITR3 entry form. ITRName picks
' the form and the shared flag blnIsMySql picks SQL Server or MySQL, which gives four copies of
' one sequence. Each copy deletes the assessee's existing rows for the year in strAY, then inserts
' one row per sheet row, tagged 17(1), 17(2) or 17(3) by sheet. The shared strsql field carries
' each statement, first to RunSql and then to the insert command, so it is overwritten on every
' call.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports NorraVio.TPITRMod1

Partial Public Class clsSaveData

    ''' <summary>
    ''' The parameters are untyped, so ITRName is compared as the strings "2" and "3". Any other
    ''' value matches no Case and writes nothing.
    ''' </summary>
    Public Sub Sal_17Type2019(lnAssNoNew, intEmpId, ITRName)
        ' These three tags fill the SalType column, so rows from the three sheets can be told
        ' apart once they share the table.
        Dim s171 As String = "17(1)"
        Dim s172 As String = "17(2)"
        Dim s173 As String = "17(3)"
        If Not cnTPIT.State = ConnectionState.Open Then : cnTPIT.Open() : End If
        Dim cmd As New SqlCommand(strsql, cnTPIT)

        ' Only the form differs between the two Cases (frmITR2_19 or frmITR3_19); the table, the
        ' columns and the order of steps are the same.
        Select Case ITRName

            Case "2" '-------------------------Saving Salary Allowance Details--Form ITR2----------
                ' blnIsMySql decides which connection and command types are used; the SQL text is
                ' the same for both branches.
                If blnIsMySql = False Then
                    ' The delete is keyed only on AssesseeNo and AY, not on EmployerId. Saving for
                    ' one employer therefore also clears any rows stored for that assessee and
                    ' year under other employers.
                    strsql = "Delete from Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    ' The insert is built only after RunSql has used strsql for the delete,
                    ' because the same field holds both statements in turn.
                    strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)"
                    If Not cnTPIT.State = ConnectionState.Open Then : cnTPIT.Open() : End If
                    ' One command object is reused for all three sheets; only its parameter values
                    ' change from row to row.
                    Dim cmdSal171 As New SqlCommand(strsql, cnTPIT)
                    ' The loop visits rows 0 through NonEmptyRowCount - 1 in order. With a count
                    ' of 0 the bound is -1, so nothing is inserted and the table is simply left
                    ' emptied for this year. The Int16 counter limits the loop to 32767 rows.
                    For i As Int16 = 0 To frmITR2_19.sprsal171_Sheet1.NonEmptyRowCount - 1
                        ' AssesseeNo and EmployerId are bound as text, and the database converts
                        ' them to the column types.
                        cmdSal171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdSal171.Parameters.AddWithValue("AY", strAY)
                        cmdSal171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        ' Column 1 holds the allowance description as displayed, while column 0 is
                        ' never read.
                        cmdSal171.Parameters.AddWithValue("AllowDesc", frmITR2_19.sprsal171_Sheet1.Cells(i, 1).Text)
                        ' Val keeps only the leading numeric part of the cell value. For example,
                        ' "2500" saves 2500, "1,500" saves 1 because Val stops at the comma, and
                        ' "abc" saves 0.
                        cmdSal171.Parameters.AddWithValue("AllowAmount", Val(frmITR2_19.sprsal171_Sheet1.Cells(i, 2).Value))
                        cmdSal171.Parameters.AddWithValue("SalType", s171)
                        ' Clearing after each execute leaves the collection empty, so the next row
                        ' binds a fresh set of six values under the same names.
                        cmdSal171.ExecuteNonQuery() : cmdSal171.Parameters.Clear()
                    Next
                    ' Rows in this sheet are tagged 17(2) but go through the same command and
                    ' column layout as the first sheet.
                    For i As Int16 = 0 To frmITR2_19.sprSal172_Sheet1.NonEmptyRowCount - 1
                        cmdSal171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdSal171.Parameters.AddWithValue("AY", strAY)
                        cmdSal171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdSal171.Parameters.AddWithValue("AllowDesc", frmITR2_19.sprSal172_Sheet1.Cells(i, 1).Text)
                        cmdSal171.Parameters.AddWithValue("AllowAmount", Val(frmITR2_19.sprSal172_Sheet1.Cells(i, 2).Value))
                        cmdSal171.Parameters.AddWithValue("SalType", s172)
                        cmdSal171.ExecuteNonQuery() : cmdSal171.Parameters.Clear()
                    Next
                    ' The third sheet follows, tagged 17(3). The order of the three sheets only
                    ' sets the order in which rows are inserted.
                    For i As Int16 = 0 To frmITR2_19.sprSal173_Sheet1.NonEmptyRowCount - 1
                        cmdSal171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdSal171.Parameters.AddWithValue("AY", strAY)
                        cmdSal171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdSal171.Parameters.AddWithValue("AllowDesc", frmITR2_19.sprSal173_Sheet1.Cells(i, 1).Text)
                        cmdSal171.Parameters.AddWithValue("AllowAmount", Val(frmITR2_19.sprSal173_Sheet1.Cells(i, 2).Value))
                        cmdSal171.Parameters.AddWithValue("SalType", s173)
                        cmdSal171.ExecuteNonQuery() : cmdSal171.Parameters.Clear()
                    Next
                Else
                    ' In the MySQL branch the delete still goes through RunSql. It uses the same
                    ' text as the SQL Server branch, so it is keyed the same way on assessee and
                    ' year.
                    strsql = "Delete from Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)"
                    ' Only the MySQL connection is opened here; the insert command below is bound
                    ' to it.
                    If Not cnTPITMysql.State = ConnectionState.Open Then : cnTPITMysql.Open() : End If
                    ' The insert keeps the @-prefixed parameter names of the SQL Server text, and
                    ' the calls below add them by name without the prefix.
                    Dim cmdSal171 As New MySqlCommand(strsql, cnTPITMysql)
                    ' Same row loop as the SQL Server branch: the same columns, the same Val
                    ' conversion and the same clear after each row.
                    For i As Int16 = 0 To frmITR2_19.sprsal171_Sheet1.NonEmptyRowCount - 1
                        cmdSal171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdSal171.Parameters.AddWithValue("AY", strAY)
                        cmdSal171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdSal171.Parameters.AddWithValue("AllowDesc", frmITR2_19.sprsal171_Sheet1.Cells(i, 1).Text)
                        cmdSal171.Parameters.AddWithValue("AllowAmount", Val(frmITR2_19.sprsal171_Sheet1.Cells(i, 2).Value))
                        cmdSal171.Parameters.AddWithValue("SalType", s171)
                        cmdSal171.ExecuteNonQuery() : cmdSal171.Parameters.Clear()
                    Next
                    For i As Int16 = 0 To frmITR2_19.sprSal172_Sheet1.NonEmptyRowCount - 1
                        cmdSal171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdSal171.Parameters.AddWithValue("AY", strAY)
                        cmdSal171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdSal171.Parameters.AddWithValue("AllowDesc", frmITR2_19.sprSal172_Sheet1.Cells(i, 1).Text)
                        cmdSal171.Parameters.AddWithValue("AllowAmount", Val(frmITR2_19.sprSal172_Sheet1.Cells(i, 2).Value))
                        cmdSal171.Parameters.AddWithValue("SalType", s172)
                        cmdSal171.ExecuteNonQuery() : cmdSal171.Parameters.Clear()
                    Next
                    For i As Int16 = 0 To frmITR2_19.sprSal173_Sheet1.NonEmptyRowCount - 1
                        cmdSal171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdSal171.Parameters.AddWithValue("AY", strAY)
                        cmdSal171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdSal171.Parameters.AddWithValue("AllowDesc", frmITR2_19.sprSal173_Sheet1.Cells(i, 1).Text)
                        cmdSal171.Parameters.AddWithValue("AllowAmount", Val(frmITR2_19.sprSal173_Sheet1.Cells(i, 2).Value))
                        cmdSal171.Parameters.AddWithValue("SalType", s173)
                        cmdSal171.ExecuteNonQuery() : cmdSal171.Parameters.Clear()
                    Next
                End If
            ' Identical to the ITR2 case except that every sheet is read from frmITR3_19.
            Case "3" '-------------------------Saving Salary Allowance Details--Form ITR3----------

                If blnIsMySql = False Then
                    ' Deleting before inserting makes a re-save replace the year's rows instead of
                    ' adding duplicates. Nothing in this method joins the delete and the inserts
                    ' together, so an exception part-way leaves the earlier inserted rows in place
                    ' and the deleted rows gone.
                    strsql = "Delete from Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)"
                    If Not cnTPIT.State = ConnectionState.Open Then : cnTPIT.Open() : End If
                    Dim cmdSal171 As New SqlCommand(strsql, cnTPIT)
                    ' Row i is read from this form's 17(1) sheet, with the same columns and the
                    ' same empty-sheet behaviour as in the ITR2 case.
                    For i As Int16 = 0 To frmITR3_19.sprsal171_Sheet1.NonEmptyRowCount - 1
                        cmdSal171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdSal171.Parameters.AddWithValue("AY", strAY)
                        cmdSal171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdSal171.Parameters.AddWithValue("AllowDesc", frmITR3_19.sprsal171_Sheet1.Cells(i, 1).Text)
                        cmdSal171.Parameters.AddWithValue("AllowAmount", Val(frmITR3_19.sprsal171_Sheet1.Cells(i, 2).Value))
                        cmdSal171.Parameters.AddWithValue("SalType", s171)
                        cmdSal171.ExecuteNonQuery() : cmdSal171.Parameters.Clear()
                    Next
                    For i As Int16 = 0 To frmITR3_19.sprSal172_Sheet1.NonEmptyRowCount - 1
                        cmdSal171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdSal171.Parameters.AddWithValue("AY", strAY)
                        cmdSal171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdSal171.Parameters.AddWithValue("AllowDesc", frmITR3_19.sprSal172_Sheet1.Cells(i, 1).Text)
                        cmdSal171.Parameters.AddWithValue("AllowAmount", Val(frmITR3_19.sprSal172_Sheet1.Cells(i, 2).Value))
                        cmdSal171.Parameters.AddWithValue("SalType", s172)
                        cmdSal171.ExecuteNonQuery() : cmdSal171.Parameters.Clear()
                    Next
                    ' The last sheet of the ITR3 form supplies the 17(3) rows.
                    For i As Int16 = 0 To frmITR3_19.sprSal173_Sheet1.NonEmptyRowCount - 1
                        cmdSal171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdSal171.Parameters.AddWithValue("AY", strAY)
                        cmdSal171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdSal171.Parameters.AddWithValue("AllowDesc", frmITR3_19.sprSal173_Sheet1.Cells(i, 1).Text)
                        cmdSal171.Parameters.AddWithValue("AllowAmount", Val(frmITR3_19.sprSal173_Sheet1.Cells(i, 2).Value))
                        cmdSal171.Parameters.AddWithValue("SalType", s173)
                        cmdSal171.ExecuteNonQuery() : cmdSal171.Parameters.Clear()
                    Next
                Else
                    ' The MySQL path for ITR3 repeats the delete-then-insert order, with the table
                    ' cleared for this assessee and year first.
                    strsql = "Delete from Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)"
                    If Not cnTPITMysql.State = ConnectionState.Open Then : cnTPITMysql.Open() : End If
                    ' A MySQL command on cnTPITMysql takes the insert text that strsql now holds.
                    Dim cmdSal171 As New MySqlCommand(strsql, cnTPITMysql)
                    For i As Int16 = 0 To frmITR3_19.sprsal171_Sheet1.NonEmptyRowCount - 1
                        cmdSal171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdSal171.Parameters.AddWithValue("AY", strAY)
                        cmdSal171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdSal171.Parameters.AddWithValue("AllowDesc", frmITR3_19.sprsal171_Sheet1.Cells(i, 1).Text)
                        cmdSal171.Parameters.AddWithValue("AllowAmount", Val(frmITR3_19.sprsal171_Sheet1.Cells(i, 2).Value))
                        cmdSal171.Parameters.AddWithValue("SalType", s171)
                        cmdSal171.ExecuteNonQuery() : cmdSal171.Parameters.Clear()
                    Next
                    For i As Int16 = 0 To frmITR3_19.sprSal172_Sheet1.NonEmptyRowCount - 1
                        cmdSal171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdSal171.Parameters.AddWithValue("AY", strAY)
                        cmdSal171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdSal171.Parameters.AddWithValue("AllowDesc", frmITR3_19.sprSal172_Sheet1.Cells(i, 1).Text)
                        cmdSal171.Parameters.AddWithValue("AllowAmount", Val(frmITR3_19.sprSal172_Sheet1.Cells(i, 2).Value))
                        cmdSal171.Parameters.AddWithValue("SalType", s172)
                        cmdSal171.ExecuteNonQuery() : cmdSal171.Parameters.Clear()
                    Next
                    ' After this loop the table holds exactly the non-empty sheet rows of this
                    ' form for the assessee and year.
                    For i As Int16 = 0 To frmITR3_19.sprSal173_Sheet1.NonEmptyRowCount - 1
                        cmdSal171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdSal171.Parameters.AddWithValue("AY", strAY)
                        cmdSal171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                        cmdSal171.Parameters.AddWithValue("AllowDesc", frmITR3_19.sprSal173_Sheet1.Cells(i, 1).Text)
                        cmdSal171.Parameters.AddWithValue("AllowAmount", Val(frmITR3_19.sprSal173_Sheet1.Cells(i, 2).Value))
                        cmdSal171.Parameters.AddWithValue("SalType", s173)
                        cmdSal171.ExecuteNonQuery() : cmdSal171.Parameters.Clear()
                    Next
                End If
        End Select
    End Sub


End Class
