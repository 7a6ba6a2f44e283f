' Handlers on partial class frmITR616 for its FarPoint Spread grids. When a combo closes in
' sprOS2, sprDeduct8 or sprSTCG4, a hyphen-joined selection in column 0 is split between columns 0
' and 1. The two Advance handlers add a row to sprSTCG1 or sprSTCG2 when navigation moves forward.
' Every MouseDown handler stores its grid in the shared field activeSpread, so that field always
' names the grid that was pressed most recently.
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after a combo list in column 0 closes, and uses e.Row to target only the edited row.
    ''' Unlike the other two combo handlers, it leaves the active cell where it is.
    ''' </summary>
    Private Sub sprOS2_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim details As String = ""
        ' The hyphen check guarantees that Split returns at least two pieces, so index 1 below
        ' cannot go out of range. Text without a hyphen is left unchanged, and column 1 is not
        ' touched.
        If sprOS2_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            details = sprOS2_Sheet1.Cells(e.Row, 0).Text
            ' Column 0 keeps the trimmed text before the first hyphen, and column 1 gets the
            ' trimmed text between the first and second hyphen. For example, "101 - Salary" gives
            ' "101" and "Salary". With "A-B-C", the "C" is dropped.
            sprOS2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(details, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(details, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Splits the same way as sprOS2_ComboCloseUp. Afterwards it moves focus on to column 2 of the
    ''' same row.
    ''' </summary>
    Private Sub sprDeduct8_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduct8.ComboCloseUp
        Dim details As String = ""
        If sprDeduct8_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            details = sprDeduct8_Sheet1.Cells(e.Row, 0).Text
            sprDeduct8_Sheet1.Cells(e.Row, 0).Text = Trim(Split(details, "-")(0))
            sprDeduct8_Sheet1.Cells(e.Row, 1).Text = Trim(Split(details, "-")(1))
        End If
        ' This runs outside the If block, so column 2 becomes active whether or not a split took
        ' place.
        sprDeduct8_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    ''' <summary>
    ''' Same split as the other combo handlers, applied to sprSTCG4, followed by the same jump to
    ''' column 2.
    ''' </summary>
    Private Sub sprSTCG4_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG4.ComboCloseUp
        Dim details As String = ""
        If sprSTCG4_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            details = sprSTCG4_Sheet1.Cells(e.Row, 0).Text
            sprSTCG4_Sheet1.Cells(e.Row, 0).Text = Trim(Split(details, "-")(0))
            sprSTCG4_Sheet1.Cells(e.Row, 1).Text = Trim(Split(details, "-")(1))
        End If
        sprSTCG4_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    ''' <summary>
    ''' Each MouseDown handler overwrites activeSpread with its own grid. Only the last grid pressed
    ''' is remembered, and nothing here clears the field.
    ''' </summary>
    Private Sub sprOS2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOS2.MouseDown
        activeSpread = sprOS2
    End Sub
    Private Sub sprOSOther_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOSOther.MouseDown
        activeSpread = sprOSOther
    End Sub
    Private Sub sprPLDetails1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails1.MouseDown
        activeSpread = sprPLDetails1
    End Sub
    Private Sub sprPLDetails2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails2.MouseDown
        activeSpread = sprPLDetails2
    End Sub
    Private Sub sprPLDetails3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails3.MouseDown
        activeSpread = sprPLDetails3
    End Sub
    Private Sub sprPLDetails4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails4.MouseDown
        activeSpread = sprPLDetails4
    End Sub
    Private Sub sprRawmaterial_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprRawmaterial.MouseDown
        activeSpread = sprRawmaterial
    End Sub
    Private Sub sprSch10A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSch10A.MouseDown
        activeSpread = sprSch10A
    End Sub
    Private Sub sprSch10AA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSch10AA.MouseDown
        activeSpread = sprSch10AA
    End Sub
    Private Sub sprSchBA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub
    Private Sub sprSchUD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchUD.MouseDown
        activeSpread = sprSchUD
    End Sub
    Private Sub sprShareHolder_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprShareHolder.MouseDown
        activeSpread = sprShareHolder
    End Sub
    ''' <summary>
    ''' Spread raises Advance when navigation runs past the edge of the sheet. Only forward movement
    ''' (AdvanceNext) adds one row, which lets entry continue below the last row. Backward movement
    ''' leaves RowCount unchanged.
    ''' </summary>
    Private Sub sprSTCG1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG1.Advance
        If e.AdvanceNext Then
            sprSTCG1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSTCG1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG1.MouseDown
        activeSpread = sprSTCG1
    End Sub
    ''' <summary>
    ''' Same growth rule as sprSTCG1: each forward advance adds exactly one row to sprSTCG2.
    ''' </summary>
    Private Sub sprSTCG2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG2.Advance
        If e.AdvanceNext Then
            sprSTCG2_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSTCG2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG2.MouseDown
        activeSpread = sprSTCG2
    End Sub
    ''' <summary>
    ''' sprSTCG3 and sprSTCG4 only record the pressed grid here. Neither one grows on Advance in
    ''' this code.
    ''' </summary>
    Private Sub sprSTCG3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG3.MouseDown
        activeSpread = sprSTCG3
    End Sub
    Private Sub sprSTCG4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG4.MouseDown
        activeSpread = sprSTCG4
    End Sub
    Private Sub sprTCS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub
    Private Sub sprTDS16A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub
    Private Sub sprTDS26QB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS26QB.MouseDown
        activeSpread = sprTDS26QB
    End Sub
    ''' <summary>
    ''' Final grid that records itself in activeSpread on mouse down, following the same overwrite
    ''' rule as the other handlers.
    ''' </summary>
    Private Sub sprTenantDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub
End Class
