' Saves the four interest amounts labelled 234A, 234B, 234C and 234F from an income-tax return
' form into the InterestDetails table, keyed by assessee number and assessment year. Each of the
' three routines first deletes the existing row through RunSql and then inserts a new one with a
' parameterized command, so a save replaces the row rather than merging into it. The routines
' differ only in which open form they read and which database they write to. SaveInterest and
' SaveInterest2019 write through cnTPIT with SqlClient, while SaveInterest2020 picks cnTPIT or
' cnTPITMysql by blnIsMySql. All three depend on class-level state set elsewhere: strsql as a
' scratch SQL buffer, strAY as the assessment year, and the two connections.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class clsSaveData
    ''' <summary>
    ''' Chooses the source form by ITRName ("1" to "4") and writes that form's interest boxes. The
    ''' delete runs before the name is checked, so an ITRName outside "1" to "4" removes the stored
    ''' row and inserts nothing.
    ''' </summary>
    Private Sub SaveInterest(ITRName As String, lnAssNo As Long)
        ' AY is put into the delete text with every single quote doubled, so a value like AB'C
        ' becomes 'AB''C' and stays one literal. The assessee number is a Long and cannot carry
        ' quotes, so 1052 gives "WHERE AssesseeNo = 1052 AND AY = ...".
        strsql = "Delete FROM InterestDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' ;"
        RunSql(strsql)
        ' The insert reuses strsql after the delete has used it. The eleven placeholders match the
        ' column list one to one.
        strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)"
        ' The delete goes through RunSql, but the insert needs cnTPIT itself to be open. The
        ' connection is opened only when it is not already open and is left open afterwards, so
        ' later saves on this class find it ready.
        If cnTPIT.State = ConnectionState.Open Then

        Else
            cnTPIT.Open()
        End If
        ' The command is built once before the Select, so the two shared parameters are added a
        ' single time and each branch only appends its form-specific values.
        Dim cmd As New SqlCommand(strsql, cnTPIT)
        ' The assessee number is bound as text (1052 becomes "1052"). These two names carry no @
        ' prefix, unlike the parameters added in the branches.
        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
        cmd.Parameters.AddWithValue("AY", strAY)
        ' Cases are matched as exact strings, so "01" or " 1" falls through every case and no
        ' insert runs.
        Select Case ITRName
            Case "1"
                ' Val reads only the leading numeric part of a box and gives 0 for empty or
                ' non-numeric text. For example, "1500" gives 1500, "" gives 0, and "1,500" gives
                ' 1 because Val stops at the comma.
                cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR1.txtInterest234A.Text))
                cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR1.txtInterest234B.Text))
                cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR1.txtInterest234C.Text))
                cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR1.txtInterest234F.Text))
                ' Each Tic column receives the constant string "1" in every branch, whatever the
                ' form shows.
                cmd.Parameters.AddWithValue("@Int234ATic", "1")
                cmd.Parameters.AddWithValue("@Int234BTic", "1")
                cmd.Parameters.AddWithValue("@Int234CTic", "1")
                cmd.Parameters.AddWithValue("@Int234FTic", "1")
                ' The filing date is stored as the masked box's raw text, with no parsing or
                ' checking, so an unfilled mask is saved as whatever text the control holds.
                cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR1.mskFormDate.Text)
                ' ExecuteNonQuery sits inside each branch, so the insert runs only after a branch
                ' has added all eleven parameters.
                cmd.ExecuteNonQuery()

            ' The ITR4 form uses the same txtInterest234 box names as the ITR1 form.
            Case "4"
                cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR4.txtInterest234A.Text))
                cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR4.txtInterest234B.Text))
                cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR4.txtInterest234C.Text))
                cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR4.txtInterest234F.Text))
                cmd.Parameters.AddWithValue("@Int234ATic", "1")
                cmd.Parameters.AddWithValue("@Int234BTic", "1")
                cmd.Parameters.AddWithValue("@Int234CTic", "1")
                cmd.Parameters.AddWithValue("@Int234FTic", "1")
                cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR4.mskFormDate.Text)
                cmd.ExecuteNonQuery()

            ' The ITR2 and ITR3 forms name their boxes txtInt234 rather than txtInterest234.
            ' Otherwise the branch matches the ones above.
            Case "2"
                cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR2.txtInt234A.Text))
                cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR2.txtInt234B.Text))
                cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR2.txtInt234C.Text))
                cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR2.txtInt234F.Text))
                cmd.Parameters.AddWithValue("@Int234ATic", "1")
                cmd.Parameters.AddWithValue("@Int234BTic", "1")
                cmd.Parameters.AddWithValue("@Int234CTic", "1")
                cmd.Parameters.AddWithValue("@Int234FTic", "1")
                cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR2.mskFormDate.Text)
                cmd.ExecuteNonQuery()
            Case "3"
                cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR3.txtInt234A.Text))
                cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR3.txtInt234B.Text))
                cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR3.txtInt234C.Text))
                cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR3.txtInt234F.Text))
                cmd.Parameters.AddWithValue("@Int234ATic", "1")
                cmd.Parameters.AddWithValue("@Int234BTic", "1")
                cmd.Parameters.AddWithValue("@Int234CTic", "1")
                cmd.Parameters.AddWithValue("@Int234FTic", "1")
                cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR3.mskFormDate.Text)
                cmd.ExecuteNonQuery()

        End Select
    End Sub
    ''' <summary>
    ''' Reads frmITR1_20 and frmITR4_20 for ITR "1" and "4", while "2" and "3" still read frmITR2
    ''' and frmITR3 as SaveInterest does. The insert can go to either SQL Server or MySQL.
    ''' </summary>
    Private Sub SaveInterest2020(ITRName As String, lnAssNo As Long)
        ' The delete is issued the same way whichever back end is chosen below; which connection
        ' it uses is decided inside RunSql.
        strsql = "Delete FROM InterestDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' ;"
        RunSql(strsql)
        ' blnIsMySql picks the back end for the insert only. Both branches send identical SQL
        ' text, since @-prefixed named placeholders work with both SqlClient and MySqlClient.
        If blnIsMySql = False Then
            strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)"
            ' This branch follows the same open-if-closed pattern on cnTPIT as SaveInterest.
            If cnTPIT.State = ConnectionState.Open Then

            Else
                cnTPIT.Open()
            End If
            Dim cmd As New SqlCommand(strsql, cnTPIT)
            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
            cmd.Parameters.AddWithValue("AY", strAY)
            Select Case ITRName
                Case "1"
                    cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR1_20.txtInterest234A.Text))
                    cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR1_20.txtInterest234B.Text))
                    cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR1_20.txtInterest234C.Text))
                    cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR1_20.txtInterest234F.Text))
                    cmd.Parameters.AddWithValue("@Int234ATic", "1")
                    cmd.Parameters.AddWithValue("@Int234BTic", "1")
                    cmd.Parameters.AddWithValue("@Int234CTic", "1")
                    cmd.Parameters.AddWithValue("@Int234FTic", "1")
                    cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR1_20.mskFormDate.Text)
                    cmd.ExecuteNonQuery()

                Case "4"
                    cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR4_20.txtInterest234A.Text))
                    cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR4_20.txtInterest234B.Text))
                    cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR4_20.txtInterest234C.Text))
                    cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR4_20.txtInterest234F.Text))
                    cmd.Parameters.AddWithValue("@Int234ATic", "1")
                    cmd.Parameters.AddWithValue("@Int234BTic", "1")
                    cmd.Parameters.AddWithValue("@Int234CTic", "1")
                    cmd.Parameters.AddWithValue("@Int234FTic", "1")
                    cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR4_20.mskFormDate.Text)
                    cmd.ExecuteNonQuery()

                ' These two cases match SaveInterest exactly and read the same non-suffixed forms.
                Case "2"
                    cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR2.txtInt234A.Text))
                    cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR2.txtInt234B.Text))
                    cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR2.txtInt234C.Text))
                    cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR2.txtInt234F.Text))
                    cmd.Parameters.AddWithValue("@Int234ATic", "1")
                    cmd.Parameters.AddWithValue("@Int234BTic", "1")
                    cmd.Parameters.AddWithValue("@Int234CTic", "1")
                    cmd.Parameters.AddWithValue("@Int234FTic", "1")
                    cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR2.mskFormDate.Text)
                    cmd.ExecuteNonQuery()
                Case "3"
                    cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR3.txtInt234A.Text))
                    cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR3.txtInt234B.Text))
                    cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR3.txtInt234C.Text))
                    cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR3.txtInt234F.Text))
                    cmd.Parameters.AddWithValue("@Int234ATic", "1")
                    cmd.Parameters.AddWithValue("@Int234BTic", "1")
                    cmd.Parameters.AddWithValue("@Int234CTic", "1")
                    cmd.Parameters.AddWithValue("@Int234FTic", "1")
                    cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR3.mskFormDate.Text)
                    cmd.ExecuteNonQuery()

            End Select
        Else
            ' On the MySQL path the statement and the form mapping are the same as in the SQL
            ' Server branch; only the connection and command types differ. A change to columns or
            ' forms in one branch must therefore be repeated in the other.
            strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)"
            ' cnTPITMysql is opened on demand and left open, like cnTPIT.
            If cnTPITMysql.State = ConnectionState.Open Then

            Else
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
            cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
            cmd.Parameters.AddWithValue("AY", strAY)
            ' Values and their Val conversion match the SQL Server branch case for case, including
            ' the "2" and "3" cases reading frmITR2 and frmITR3.
            Select Case ITRName
                Case "1"
                    cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR1_20.txtInterest234A.Text))
                    cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR1_20.txtInterest234B.Text))
                    cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR1_20.txtInterest234C.Text))
                    cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR1_20.txtInterest234F.Text))
                    cmd.Parameters.AddWithValue("@Int234ATic", "1")
                    cmd.Parameters.AddWithValue("@Int234BTic", "1")
                    cmd.Parameters.AddWithValue("@Int234CTic", "1")
                    cmd.Parameters.AddWithValue("@Int234FTic", "1")
                    cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR1_20.mskFormDate.Text)
                    cmd.ExecuteNonQuery()

                Case "4"
                    cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR4_20.txtInterest234A.Text))
                    cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR4_20.txtInterest234B.Text))
                    cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR4_20.txtInterest234C.Text))
                    cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR4_20.txtInterest234F.Text))
                    cmd.Parameters.AddWithValue("@Int234ATic", "1")
                    cmd.Parameters.AddWithValue("@Int234BTic", "1")
                    cmd.Parameters.AddWithValue("@Int234CTic", "1")
                    cmd.Parameters.AddWithValue("@Int234FTic", "1")
                    cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR4_20.mskFormDate.Text)
                    cmd.ExecuteNonQuery()

                Case "2"
                    cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR2.txtInt234A.Text))
                    cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR2.txtInt234B.Text))
                    cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR2.txtInt234C.Text))
                    cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR2.txtInt234F.Text))
                    cmd.Parameters.AddWithValue("@Int234ATic", "1")
                    cmd.Parameters.AddWithValue("@Int234BTic", "1")
                    cmd.Parameters.AddWithValue("@Int234CTic", "1")
                    cmd.Parameters.AddWithValue("@Int234FTic", "1")
                    cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR2.mskFormDate.Text)
                    cmd.ExecuteNonQuery()
                Case "3"
                    cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR3.txtInt234A.Text))
                    cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR3.txtInt234B.Text))
                    cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR3.txtInt234C.Text))
                    cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR3.txtInt234F.Text))
                    cmd.Parameters.AddWithValue("@Int234ATic", "1")
                    cmd.Parameters.AddWithValue("@Int234BTic", "1")
                    cmd.Parameters.AddWithValue("@Int234CTic", "1")
                    cmd.Parameters.AddWithValue("@Int234FTic", "1")
                    cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR3.mskFormDate.Text)
                    cmd.ExecuteNonQuery()

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Reads the *_19 form for every ITR type ("1" to "4") and writes only through SqlClient on
    ''' cnTPIT, with no MySQL branch.
    ''' </summary>
    Private Sub SaveInterest2019(ITRName As String, lnAssNo As Long)
        ' This is the same delete as in the other two routines. The delete and the insert share no
        ' transaction, so if the insert fails, this assessee and year are left with no
        ' InterestDetails row.
        strsql = "Delete FROM InterestDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' ;"
        RunSql(strsql)
        strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)"
        ' This connection handling matches SaveInterest: cnTPIT is opened only when closed and
        ' stays open afterwards.
        If cnTPIT.State = ConnectionState.Open Then

        Else
            cnTPIT.Open()
        End If
        Dim cmd As New SqlCommand(strsql, cnTPIT)
        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
        cmd.Parameters.AddWithValue("AY", strAY)
        ' Unlike SaveInterest2020, cases "2" and "3" here also switch to the *_19 forms.
        Select Case ITRName
            Case "1"
                cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR1_19.txtInterest234A.Text))
                cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR1_19.txtInterest234B.Text))
                cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR1_19.txtInterest234C.Text))
                cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR1_19.txtInterest234F.Text))
                cmd.Parameters.AddWithValue("@Int234ATic", "1")
                cmd.Parameters.AddWithValue("@Int234BTic", "1")
                cmd.Parameters.AddWithValue("@Int234CTic", "1")
                cmd.Parameters.AddWithValue("@Int234FTic", "1")
                cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR1_19.mskFormDate.Text)
                cmd.ExecuteNonQuery()

            Case "4"
                cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR4_19.txtInterest234A.Text))
                cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR4_19.txtInterest234B.Text))
                cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR4_19.txtInterest234C.Text))
                cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR4_19.txtInterest234F.Text))
                cmd.Parameters.AddWithValue("@Int234ATic", "1")
                cmd.Parameters.AddWithValue("@Int234BTic", "1")
                cmd.Parameters.AddWithValue("@Int234CTic", "1")
                cmd.Parameters.AddWithValue("@Int234FTic", "1")
                cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR4_19.mskFormDate.Text)
                cmd.ExecuteNonQuery()

            ' frmITR2_19 keeps the shorter txtInt234 box names of the ITR2 and ITR3 forms.
            Case "2"
                cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR2_19.txtInt234A.Text))
                cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR2_19.txtInt234B.Text))
                cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR2_19.txtInt234C.Text))
                cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR2_19.txtInt234F.Text))
                cmd.Parameters.AddWithValue("@Int234ATic", "1")
                cmd.Parameters.AddWithValue("@Int234BTic", "1")
                cmd.Parameters.AddWithValue("@Int234CTic", "1")
                cmd.Parameters.AddWithValue("@Int234FTic", "1")
                cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR2_19.mskFormDate.Text)
                cmd.ExecuteNonQuery()
            ' This is the last case, so any other ITRName leaves the command unexecuted after the
            ' delete has already run.
            Case "3"
                cmd.Parameters.AddWithValue("@Int234AUser", Val(frmITR3_19.txtInt234A.Text))
                cmd.Parameters.AddWithValue("@Int234BUser", Val(frmITR3_19.txtInt234B.Text))
                cmd.Parameters.AddWithValue("@Int234CUser", Val(frmITR3_19.txtInt234C.Text))
                cmd.Parameters.AddWithValue("@Int234FUser", Val(frmITR3_19.txtInt234F.Text))
                cmd.Parameters.AddWithValue("@Int234ATic", "1")
                cmd.Parameters.AddWithValue("@Int234BTic", "1")
                cmd.Parameters.AddWithValue("@Int234CTic", "1")
                cmd.Parameters.AddWithValue("@Int234FTic", "1")
                cmd.Parameters.AddWithValue("@ReturnFileOn", frmITR3_19.mskFormDate.Text)
                cmd.ExecuteNonQuery()

        End Select
    End Sub
End Class
