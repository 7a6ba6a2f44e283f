' Replaces one assessee's interest record for the current assessment year in the MySQL
' InterestDetails table, using figures read from the selected return form. All three methods
' follow the same steps: open the shared connection cnTPITMysql if needed, delete the rows
' matching the assessee number and the class field strAY, then build a parameterised insert and
' fill it from one of four forms chosen by ITRName. They differ only in which form instances they
' read. SaveInterest uses the unsuffixed forms, SaveInterest2019 uses the _19 forms throughout,
' and SaveInterest2020 uses _20 forms for returns "1" and "4" and the unsuffixed forms for "2" and
' "3". The shared strsql field is overwritten at each step, and none of the methods closes the
' connection.
Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' Takes the year from the class field strAY, not from a parameter, so strAY must be set before
    ''' this is called; ITRName is expected to be "1", "2", "3" or "4".
    ''' </summary>
    Private Sub SaveInterest(ByVal ITRName As String, ByVal lnAssNo As Long)

        ' Deleting first makes the save a replace, so running it twice for the same assessee and
        ' year leaves one row, not duplicates.
        strsql = "Delete FROM InterestDetails WHERE AssesseeNo = @AssesseeNo AND AY = @AY ;"

        ' The state check lets the method run whether or not an earlier step already opened the
        ' shared connection; this method never closes it.
        If Not cnTPITMysql.State = ConnectionState.Open Then cnTPITMysql.Open()

        Dim myCommand1 As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
        myCommand1.Parameters.AddWithValue("@AssesseeNo", lnAssNo)
        myCommand1.Parameters.AddWithValue("@AY", strAY)
        ' The delete runs before any form is chosen, so once this executes the old row is gone
        ' even if the insert below never runs.
        myCommand1.ExecuteNonQuery()

        ' The column list and placeholder list match one to one, so a new column needs both
        ' entries plus a parameter in every Case branch.
        strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)" & _
          "Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)"

        If Not cnTPITMysql.State = ConnectionState.Open Then cnTPITMysql.Open()

        Dim myCommand2 As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)

        ' The assessee number and year are bound once for all branches; only the nine remaining
        ' values come from the chosen form.
        myCommand2.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
        myCommand2.Parameters.AddWithValue("AY", strAY)

        ' Picks which form's controls supply the values. If ITRName is anything other than "1" to
        ' "4", no branch matches, the insert is never executed, and the assessee is left with no
        ' InterestDetails row for the year.
        Select Case ITRName

            Case "1"

                ' Val reads the leading numeric part of the text as a Double. An empty box gives 0
                ' and "250.50" gives 250.5, but "1,500" stops at the comma and gives 1, so amounts
                ' must be typed without separators.
                myCommand2.Parameters.AddWithValue("@Int234AUser", Val(frmITR1.txtInterest234A.Text))

                myCommand2.Parameters.AddWithValue("@Int234BUser", Val(frmITR1.txtInterest234B.Text))

                myCommand2.Parameters.AddWithValue("@Int234CUser", Val(frmITR1.txtInterest234C.Text))

                myCommand2.Parameters.AddWithValue("@Int234FUser", Val(frmITR1.txtInterest234F.Text))

                ' All four Tic flags are stored as the constant "1" in every branch of all three
                ' methods, regardless of what the form shows.
                myCommand2.Parameters.AddWithValue("@Int234ATic", "1")

                myCommand2.Parameters.AddWithValue("@Int234BTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234CTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234FTic", "1")

                ' The masked date text is stored exactly as displayed, with no parsing or format
                ' check.
                myCommand2.Parameters.AddWithValue("@ReturnFileOn", frmITR1.mskFormDate.Text)

                ' Because the insert executes inside each branch rather than after End Select, an
                ' unmatched ITRName skips it entirely.
                myCommand2.ExecuteNonQuery()

            Case "4"

                myCommand2.Parameters.AddWithValue("@Int234AUser", Val(frmITR4.txtInterest234A.Text))

                myCommand2.Parameters.AddWithValue("@Int234BUser", Val(frmITR4.txtInterest234B.Text))

                myCommand2.Parameters.AddWithValue("@Int234CUser", Val(frmITR4.txtInterest234C.Text))

                myCommand2.Parameters.AddWithValue("@Int234FUser", Val(frmITR4.txtInterest234F.Text))

                myCommand2.Parameters.AddWithValue("@Int234ATic", "1")

                myCommand2.Parameters.AddWithValue("@Int234BTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234CTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234FTic", "1")

                myCommand2.Parameters.AddWithValue("@ReturnFileOn", frmITR4.mskFormDate.Text)

                myCommand2.ExecuteNonQuery()

            ' The forms for returns 2 and 3 name their boxes txtInt234A to txtInt234F, not
            ' txtInterest234A as on forms 1 and 4, so a copied branch needs its control names
            ' changed.
            Case "2"


                myCommand2.Parameters.AddWithValue("@Int234AUser", Val(frmITR2.txtInt234A.Text))

                myCommand2.Parameters.AddWithValue("@Int234BUser", Val(frmITR2.txtInt234B.Text))

                myCommand2.Parameters.AddWithValue("@Int234CUser", Val(frmITR2.txtInt234C.Text))

                myCommand2.Parameters.AddWithValue("@Int234FUser", Val(frmITR2.txtInt234F.Text))

                myCommand2.Parameters.AddWithValue("@Int234ATic", "1")

                myCommand2.Parameters.AddWithValue("@Int234BTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234CTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234FTic", "1")

                myCommand2.Parameters.AddWithValue("@ReturnFileOn", frmITR2.mskFormDate.Text)

                myCommand2.ExecuteNonQuery()

            Case "3"

                myCommand2.Parameters.AddWithValue("@Int234AUser", Val(frmITR3.txtInt234A.Text))

                myCommand2.Parameters.AddWithValue("@Int234BUser", Val(frmITR3.txtInt234B.Text))

                myCommand2.Parameters.AddWithValue("@Int234CUser", Val(frmITR3.txtInt234C.Text))

                myCommand2.Parameters.AddWithValue("@Int234FUser", Val(frmITR3.txtInt234F.Text))

                myCommand2.Parameters.AddWithValue("@Int234ATic", "1")

                myCommand2.Parameters.AddWithValue("@Int234BTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234CTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234FTic", "1")

                myCommand2.Parameters.AddWithValue("@ReturnFileOn", frmITR3.mskFormDate.Text)

                myCommand2.ExecuteNonQuery()

        End Select


    End Sub
    ''' <summary>
    ''' Runs the same delete-then-insert sequence as SaveInterest, but reads frmITR1_20 and
    ''' frmITR4_20 for returns 1 and 4.
    ''' </summary>
    Private Sub SaveInterest2020(ByVal ITRName As String, ByVal lnAssNo As Long)

        strsql = "Delete FROM InterestDetails WHERE AssesseeNo = @AssesseeNo AND AY = @AY ;"

        If Not cnTPITMysql.State = ConnectionState.Open Then cnTPITMysql.Open()

        Dim myCommand1 As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
        myCommand1.Parameters.AddWithValue("@AssesseeNo", lnAssNo)
        myCommand1.Parameters.AddWithValue("@AY", strAY)
        ' No transaction wraps the delete and the insert here, so if the insert throws, the old
        ' row has already been removed.
        myCommand1.ExecuteNonQuery()

        strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)" & _
          "Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)"

        If Not cnTPITMysql.State = ConnectionState.Open Then cnTPITMysql.Open()

        Dim myCommand2 As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)

        myCommand2.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
        myCommand2.Parameters.AddWithValue("AY", strAY)

        ' As in SaveInterest, an unmatched ITRName leaves the row deleted and nothing inserted.
        Select Case ITRName

            Case "1"

                myCommand2.Parameters.AddWithValue("@Int234AUser", Val(frmITR1_20.txtInterest234A.Text))

                myCommand2.Parameters.AddWithValue("@Int234BUser", Val(frmITR1_20.txtInterest234B.Text))

                myCommand2.Parameters.AddWithValue("@Int234CUser", Val(frmITR1_20.txtInterest234C.Text))

                myCommand2.Parameters.AddWithValue("@Int234FUser", Val(frmITR1_20.txtInterest234F.Text))

                myCommand2.Parameters.AddWithValue("@Int234ATic", "1")

                myCommand2.Parameters.AddWithValue("@Int234BTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234CTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234FTic", "1")

                myCommand2.Parameters.AddWithValue("@ReturnFileOn", frmITR1_20.mskFormDate.Text)

                myCommand2.ExecuteNonQuery()

            Case "4"

                myCommand2.Parameters.AddWithValue("@Int234AUser", Val(frmITR4_20.txtInterest234A.Text))

                myCommand2.Parameters.AddWithValue("@Int234BUser", Val(frmITR4_20.txtInterest234B.Text))

                myCommand2.Parameters.AddWithValue("@Int234CUser", Val(frmITR4_20.txtInterest234C.Text))

                myCommand2.Parameters.AddWithValue("@Int234FUser", Val(frmITR4_20.txtInterest234F.Text))

                myCommand2.Parameters.AddWithValue("@Int234ATic", "1")

                myCommand2.Parameters.AddWithValue("@Int234BTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234CTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234FTic", "1")

                myCommand2.Parameters.AddWithValue("@ReturnFileOn", frmITR4_20.mskFormDate.Text)

                myCommand2.ExecuteNonQuery()

            ' Returns 2 and 3 here read frmITR2 and frmITR3, the same forms SaveInterest uses, not
            ' _20 versions.
            Case "2"


                myCommand2.Parameters.AddWithValue("@Int234AUser", Val(frmITR2.txtInt234A.Text))

                myCommand2.Parameters.AddWithValue("@Int234BUser", Val(frmITR2.txtInt234B.Text))

                myCommand2.Parameters.AddWithValue("@Int234CUser", Val(frmITR2.txtInt234C.Text))

                myCommand2.Parameters.AddWithValue("@Int234FUser", Val(frmITR2.txtInt234F.Text))

                myCommand2.Parameters.AddWithValue("@Int234ATic", "1")

                myCommand2.Parameters.AddWithValue("@Int234BTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234CTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234FTic", "1")

                myCommand2.Parameters.AddWithValue("@ReturnFileOn", frmITR2.mskFormDate.Text)

                myCommand2.ExecuteNonQuery()

            Case "3"

                myCommand2.Parameters.AddWithValue("@Int234AUser", Val(frmITR3.txtInt234A.Text))

                myCommand2.Parameters.AddWithValue("@Int234BUser", Val(frmITR3.txtInt234B.Text))

                myCommand2.Parameters.AddWithValue("@Int234CUser", Val(frmITR3.txtInt234C.Text))

                myCommand2.Parameters.AddWithValue("@Int234FUser", Val(frmITR3.txtInt234F.Text))

                myCommand2.Parameters.AddWithValue("@Int234ATic", "1")

                myCommand2.Parameters.AddWithValue("@Int234BTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234CTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234FTic", "1")

                myCommand2.Parameters.AddWithValue("@ReturnFileOn", frmITR3.mskFormDate.Text)

                myCommand2.ExecuteNonQuery()

        End Select


    End Sub
    ''' <summary>
    ''' Runs the same sequence again, reading a _19 form for every return type: frmITR1_19,
    ''' frmITR2_19, frmITR3_19 and frmITR4_19.
    ''' </summary>
    Private Sub SaveInterest2019(ByVal ITRName As String, ByVal lnAssNo As Long)

        ' strsql is a class field, so each method overwrites it; after a call it holds the insert
        ' statement.
        strsql = "Delete FROM InterestDetails WHERE AssesseeNo = @AssesseeNo AND AY = @AY ;"

        If Not cnTPITMysql.State = ConnectionState.Open Then cnTPITMysql.Open()

        Dim myCommand1 As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
        myCommand1.Parameters.AddWithValue("@AssesseeNo", lnAssNo)
        myCommand1.Parameters.AddWithValue("@AY", strAY)
        myCommand1.ExecuteNonQuery()

        strsql = "Insert into InterestDetails(AssesseeNo,AY,Int234AUser,Int234BUser,Int234CUser,Int234FUser,Int234ATic,Int234BTic,Int234CTic,Int234FTic,ReturnFileOn)" & _
          "Values (@AssesseeNo,@AY,@Int234AUser,@Int234BUser,@Int234CUser,@Int234FUser,@Int234ATic,@Int234BTic,@Int234CTic,@Int234FTic,@ReturnFileOn)"

        If Not cnTPITMysql.State = ConnectionState.Open Then cnTPITMysql.Open()

        Dim myCommand2 As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)

        ' The insert binds lnAssNo as decimal text, while the delete above binds the Long itself;
        ' both identify the same assessee.
        myCommand2.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
        myCommand2.Parameters.AddWithValue("AY", strAY)

        ' The order of the Case lines does not matter, because each one is matched by equality
        ' against ITRName.
        Select Case ITRName

            Case "1"

                myCommand2.Parameters.AddWithValue("@Int234AUser", Val(frmITR1_19.txtInterest234A.Text))

                myCommand2.Parameters.AddWithValue("@Int234BUser", Val(frmITR1_19.txtInterest234B.Text))

                myCommand2.Parameters.AddWithValue("@Int234CUser", Val(frmITR1_19.txtInterest234C.Text))

                myCommand2.Parameters.AddWithValue("@Int234FUser", Val(frmITR1_19.txtInterest234F.Text))

                myCommand2.Parameters.AddWithValue("@Int234ATic", "1")

                myCommand2.Parameters.AddWithValue("@Int234BTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234CTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234FTic", "1")

                myCommand2.Parameters.AddWithValue("@ReturnFileOn", frmITR1_19.mskFormDate.Text)

                myCommand2.ExecuteNonQuery()

            Case "4"

                myCommand2.Parameters.AddWithValue("@Int234AUser", Val(frmITR4_19.txtInterest234A.Text))

                myCommand2.Parameters.AddWithValue("@Int234BUser", Val(frmITR4_19.txtInterest234B.Text))

                myCommand2.Parameters.AddWithValue("@Int234CUser", Val(frmITR4_19.txtInterest234C.Text))

                myCommand2.Parameters.AddWithValue("@Int234FUser", Val(frmITR4_19.txtInterest234F.Text))

                myCommand2.Parameters.AddWithValue("@Int234ATic", "1")

                myCommand2.Parameters.AddWithValue("@Int234BTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234CTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234FTic", "1")

                myCommand2.Parameters.AddWithValue("@ReturnFileOn", frmITR4_19.mskFormDate.Text)

                myCommand2.ExecuteNonQuery()

            Case "2"


                myCommand2.Parameters.AddWithValue("@Int234AUser", Val(frmITR2_19.txtInt234A.Text))

                myCommand2.Parameters.AddWithValue("@Int234BUser", Val(frmITR2_19.txtInt234B.Text))

                myCommand2.Parameters.AddWithValue("@Int234CUser", Val(frmITR2_19.txtInt234C.Text))

                myCommand2.Parameters.AddWithValue("@Int234FUser", Val(frmITR2_19.txtInt234F.Text))

                myCommand2.Parameters.AddWithValue("@Int234ATic", "1")

                myCommand2.Parameters.AddWithValue("@Int234BTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234CTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234FTic", "1")

                myCommand2.Parameters.AddWithValue("@ReturnFileOn", frmITR2_19.mskFormDate.Text)

                myCommand2.ExecuteNonQuery()

            Case "3"

                myCommand2.Parameters.AddWithValue("@Int234AUser", Val(frmITR3_19.txtInt234A.Text))

                myCommand2.Parameters.AddWithValue("@Int234BUser", Val(frmITR3_19.txtInt234B.Text))

                myCommand2.Parameters.AddWithValue("@Int234CUser", Val(frmITR3_19.txtInt234C.Text))

                myCommand2.Parameters.AddWithValue("@Int234FUser", Val(frmITR3_19.txtInt234F.Text))

                myCommand2.Parameters.AddWithValue("@Int234ATic", "1")

                myCommand2.Parameters.AddWithValue("@Int234BTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234CTic", "1")

                myCommand2.Parameters.AddWithValue("@Int234FTic", "1")

                myCommand2.Parameters.AddWithValue("@ReturnFileOn", frmITR3_19.mskFormDate.Text)

                myCommand2.ExecuteNonQuery()

        End Select


    End Sub
End Class
