''' <summary>
''' Builds a SQL query that totals AddLessAmt in BussAddLess for the current assessee, the
''' assessment year in strAY and the given description. It returns the result from
''' Connect.Getsqlvalue. Before the values are quoted, each one has backslashes doubled and single
''' quotes doubled, so "Sec' A" becomes "Sec'' A", and appending "" turns Nothing into an empty
''' string.
''' </summary>
Public Class FillFromComputation
    Public Shared Function AddLessAmount(ByVal Section As String) As String
        Dim safeAY As String = Replace(Replace(strAY & "", "\", "\\"), "'", "''")
        Dim safeSection As String = Replace(Replace(Section & "", "\", "\\"), "'", "''")
        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & safeAY & "' AND AddLessDesc = '" & safeSection & "'"
        Return Connect.Getsqlvalue(strsql, Nothing)
    End Function
End Class
