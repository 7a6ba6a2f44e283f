' Replaces an assessee's Sal_17desc rows for the current assessment year with allowance rows read
' from three spreadsheet sheets on the ITR2 or ITR3 form. Each sheet's rows are tagged with their
' own SalType label. The code depends on shared members: the connection cnTPITMysql, the SQL text
' holder strsql and the year strAY. The delete must run before the inserts, so a save leaves only
' the rows currently on the sheets.
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' ITRName is compared as text. "2" reads from frmITR2_19 and "3" reads from frmITR3_19. Any
    ''' other value changes nothing, not even the delete. The parameters are untyped, so they arrive
    ''' as Object and are converted with ToString where they are bound.
    ''' </summary>
    Public Sub Sal_17Type(lnAssNoNew, intEmpId, ITRName)
        ' These three labels go into the SalType column, one per source sheet, so rows can be
        ' grouped back by sheet when read.
        Dim salarytype171 As String = "17(1)"
        Dim salarytype172 As String = "17(2)"
        Dim salarytype173 As String = "17(3)"

        ' The shared connection is opened only if needed and is left open when the method returns.
        If cnTPITMysql.State <> ConnectionState.Open Then
            cnTPITMysql.Open()
        End If
        Dim sqlcommand = New MySqlCommand(strsql, cnTPITMysql)

        Select Case ITRName
            Case "2"
                ' The delete filters only on assessee and year, not EmployerId. Rows for every
                ' employer in that year are removed, and only intEmpId's rows are written back.
                strsql = "Delete from Sal_17desc where AssesseeNo=@AssesseeNo and AY=@AY"
                Dim sqldelete = New MySqlCommand(strsql, cnTPITMysql)
                sqldelete.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                sqldelete.Parameters.AddWithValue("AY", strAY)
                sqldelete.ExecuteNonQuery()
                strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)"
                If cnTPITMysql.State <> ConnectionState.Open Then
                    cnTPITMysql.Open()
                End If
                ' A single insert command is reused for all three sheets. Its SQL stays fixed and
                ' only the parameter values change per row.
                Dim sqlcommand171 = New MySqlCommand(strsql, cnTPITMysql)
                'sprsal171
                For nRows171 As Int16 = 0 To frmITR2_19.sprsal171_Sheet1.NonEmptyRowCount - 1
                    ' The loop runs from 0 to NonEmptyRowCount - 1. An empty sheet gives 0 to -1,
                    ' so no rows are inserted for it.
                    sqlcommand171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    sqlcommand171.Parameters.AddWithValue("AY", strAY)
                    sqlcommand171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                    ' Column 1 holds the allowance description and column 2 holds its amount.
                    sqlcommand171.Parameters.AddWithValue("AllowDesc", frmITR2_19.sprsal171_Sheet1.Cells(nRows171, 1).Text)
                    ' Val parses leading numeric characters into a Double. For example, "12500.50"
                    ' becomes 12500.5 and "abc" becomes 0.
                    sqlcommand171.Parameters.AddWithValue("AllowAmount", Val(frmITR2_19.sprsal171_Sheet1.Cells(nRows171, 2).Value))
                    sqlcommand171.Parameters.AddWithValue("SalType", salarytype171)
                    sqlcommand171.ExecuteNonQuery()
                    ' Parameters are cleared after each execute. Without this, the next
                    ' AddWithValue calls would add duplicate names to the same command.
                    sqlcommand171.Parameters.Clear()
                Next nRows171
                'sprsal172
                For nRows172 As Int16 = 0 To frmITR2_19.sprSal172_Sheet1.NonEmptyRowCount - 1
                    ' Same row pattern as the first sheet, but it reads the second sheet and
                    ' stores SalType "17(2)".
                    sqlcommand171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    sqlcommand171.Parameters.AddWithValue("AY", strAY)
                    sqlcommand171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                    sqlcommand171.Parameters.AddWithValue("AllowDesc", frmITR2_19.sprSal172_Sheet1.Cells(nRows172, 1).Text)
                    sqlcommand171.Parameters.AddWithValue("AllowAmount", Val(frmITR2_19.sprSal172_Sheet1.Cells(nRows172, 2).Value))
                    sqlcommand171.Parameters.AddWithValue("SalType", salarytype172)
                    sqlcommand171.ExecuteNonQuery()
                    sqlcommand171.Parameters.Clear()
                Next nRows172

                'sprsal173
                For nRows173 As Int16 = 0 To frmITR2_19.sprSal173_Sheet1.NonEmptyRowCount - 1
                    ' Same row pattern for the third sheet, storing SalType "17(3)".
                    sqlcommand171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    sqlcommand171.Parameters.AddWithValue("AY", strAY)
                    sqlcommand171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                    sqlcommand171.Parameters.AddWithValue("AllowDesc", frmITR2_19.sprSal173_Sheet1.Cells(nRows173, 1).Text)
                    sqlcommand171.Parameters.AddWithValue("AllowAmount", Val(frmITR2_19.sprSal173_Sheet1.Cells(nRows173, 2).Value))
                    sqlcommand171.Parameters.AddWithValue("SalType", salarytype173)
                    sqlcommand171.ExecuteNonQuery()
                    sqlcommand171.Parameters.Clear()
                Next nRows173
            Case "3"
                ' This branch is identical to the ITR2 branch except that it reads the sheets of
                ' frmITR3_19. The same delete-then-insert order applies.
                strsql = "Delete from Sal_17desc where AssesseeNo=@AssesseeNo and AY=@AY"
                Dim sqldelete = New MySqlCommand(strsql, cnTPITMysql)
                sqldelete.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                sqldelete.Parameters.AddWithValue("AY", strAY)
                sqldelete.ExecuteNonQuery()
                strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)"
                If cnTPITMysql.State <> ConnectionState.Open Then
                    cnTPITMysql.Open()
                End If
                ' One reused command again, with parameters cleared per row as in the ITR2 branch.
                Dim sqlcommand171 = New MySqlCommand(strsql, cnTPITMysql)
                'sprsal171
                For nRows171 As Int16 = 0 To frmITR3_19.sprsal171_Sheet1.NonEmptyRowCount - 1
                    ' These rows are stored with SalType "17(1)".
                    sqlcommand171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    sqlcommand171.Parameters.AddWithValue("AY", strAY)
                    sqlcommand171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                    sqlcommand171.Parameters.AddWithValue("AllowDesc", frmITR3_19.sprsal171_Sheet1.Cells(nRows171, 1).Text)
                    sqlcommand171.Parameters.AddWithValue("AllowAmount", Val(frmITR3_19.sprsal171_Sheet1.Cells(nRows171, 2).Value))
                    sqlcommand171.Parameters.AddWithValue("SalType", salarytype171)
                    sqlcommand171.ExecuteNonQuery()
                    sqlcommand171.Parameters.Clear()
                Next nRows171
                'sprsal172
                For nRows172 As Int16 = 0 To frmITR3_19.sprSal172_Sheet1.NonEmptyRowCount - 1
                    ' These rows are stored with SalType "17(2)".
                    sqlcommand171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    sqlcommand171.Parameters.AddWithValue("AY", strAY)
                    sqlcommand171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                    sqlcommand171.Parameters.AddWithValue("AllowDesc", frmITR3_19.sprSal172_Sheet1.Cells(nRows172, 1).Text)
                    sqlcommand171.Parameters.AddWithValue("AllowAmount", Val(frmITR3_19.sprSal172_Sheet1.Cells(nRows172, 2).Value))
                    sqlcommand171.Parameters.AddWithValue("SalType", salarytype172)
                    sqlcommand171.ExecuteNonQuery()
                    sqlcommand171.Parameters.Clear()
                Next nRows172

                'sprsal173
                For nRows173 As Int16 = 0 To frmITR3_19.sprSal173_Sheet1.NonEmptyRowCount - 1
                    ' These rows are stored with SalType "17(3)", completing the three sheets for
                    ' this form.
                    sqlcommand171.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    sqlcommand171.Parameters.AddWithValue("AY", strAY)
                    sqlcommand171.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                    sqlcommand171.Parameters.AddWithValue("AllowDesc", frmITR3_19.sprSal173_Sheet1.Cells(nRows173, 1).Text)
                    sqlcommand171.Parameters.AddWithValue("AllowAmount", Val(frmITR3_19.sprSal173_Sheet1.Cells(nRows173, 2).Value))
                    sqlcommand171.Parameters.AddWithValue("SalType", salarytype173)
                    sqlcommand171.ExecuteNonQuery()
                    sqlcommand171.Parameters.Clear()
                Next nRows173
        End Select
    End Sub

End Class
