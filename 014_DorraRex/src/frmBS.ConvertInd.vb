' ConvertPLhorizToVerticalInd, which frmBS calls for an individual before FY 2018-19 and no file holds.
' Like its company and firm counterparts (frmBS.7, frmBS.5) it posts each row of the horizontal account
' into column 6 of the individual P&L on frmBalanceSheet_PL: the expense side (head in column 1 or its
' Tag, item in column 0 or 1, amount in column 2) and the income side (head in column 4 or its Tag, item
' in column 3 or 4, amount in column 5). The row it adds to is the one whose caption is the item.
Partial Public Class frmBS

    Private Sub ConvertPLhorizToVerticalInd()
        Dim sprPL As FarPoint.Win.Spread.SheetView = frmBalanceSheet_PL.sprPLAccountInd_Sheet1
        For i As Integer = 0 To sprPL.NonEmptyRowCount - 1
            sprPL.Cells(i, 6).Value = Nothing
        Next
        For IR As Integer = 0 To sprBSH_Sheet1.NonEmptyRowCount - 1
            Dim ColHD As Integer = IIf(sprBSH_Sheet1.Cells(IR, 1).Tag <> "", 1, 0)
            PostToPLRow(sprPL, sprBSH_Sheet1.Cells(IR, ColHD).Text, Val(sprBSH_Sheet1.Cells(IR, 2).Value))
            Dim ColDHD As Integer = IIf(sprBSH_Sheet1.Cells(IR, 4).Tag <> "", 4, 3)
            PostToPLRow(sprPL, sprBSH_Sheet1.Cells(IR, ColDHD).Text, Val(sprBSH_Sheet1.Cells(IR, 5).Value))
        Next
    End Sub

    ''' <summary>Adds dblAmount to column 6 of the first row whose caption (columns 0 to 5) is strItem, ignoring case.</summary>
    Private Sub PostToPLRow(ByVal sprPL As FarPoint.Win.Spread.SheetView, ByVal strItem As String, ByVal dblAmount As Double)
        If Trim(strItem) = "" Or dblAmount = 0 Then Exit Sub
        For r As Integer = 0 To sprPL.RowCount - 1
            For c As Integer = 0 To 5
                If String.Equals(Trim(sprPL.Cells(r, c).Text), Trim(strItem), StringComparison.OrdinalIgnoreCase) Then
                    sprPL.Cells(r, 6).Value = Val(sprPL.Cells(r, 6).Value) + dblAmount
                    Exit Sub
                End If
            Next
        Next
    End Sub

End Class
