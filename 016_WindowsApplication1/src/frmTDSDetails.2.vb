' Reacts to edits in the TDS grid: any cell change marks the form changed and recalculates, a
' forward advance adds a row, and a combo pick can split or recalculate.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.IO
Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    Private Sub sprTDS_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS.Advance
        If e.AdvanceNext = True Then
            sprTDS_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS.Change
        blnFormChange = True
        Call CalculateTDS()
    End Sub

    Private Sub sprTDS_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS.ComboCloseUp
        If e.Column = 2 Then
            Dim TextSplit As String()
            Dim strPANN As String
            strPANN = sprTDS_Sheet1.Cells(e.Row, 2).Text
            If strPANN.Contains("|") = True Then
                ' A pick such as "A | B" keeps A in column 2 and moves B to column 3; text after a
                ' second bar is dropped.
                TextSplit = Split(strPANN, "|")
                sprTDS_Sheet1.Cells(e.Row, 2).Text = Trim(TextSplit(0))
                sprTDS_Sheet1.Cells(e.Row, 3).Text = Trim(TextSplit(1))
            End If
        ElseIf e.Column = 13 Then
            Call CalculateTDS()
        End If
        ' Runs after every combo close, whatever the column, moving focus onward.
        SendKeys.Send("{Tab}")
    End Sub

End Class
