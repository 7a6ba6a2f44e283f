' Event handlers for several FarPoint Spread grids on the frmITR6 form. Two ComboCloseUp handlers
' split a picked "code - description" entry across the first two columns of the row and then move
' to the third column. Each MouseDown handler stores the clicked grid in the shared form field
' activeSpread, so the field always holds the grid most recently pressed. Two Advance handlers add
' a row when the grid advances forward, so the user can keep entering data.
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports DITRFunctions.DITRFunctions

Imports System
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    'PGTI Change 07/03/2017
    Private Sub sprDeduct8_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduct8.ComboCloseUp

        ' The full cell text is kept here because cell 0 is overwritten before cell 1 is filled,
        ' so the description must come from this saved copy.
        Dim spVal As String = ""

        ' Only text with a hyphen is split. Text without one stays in column 0 as it is, and
        ' column 1 is left unchanged.
        If sprDeduct8_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then

            spVal = sprDeduct8_Sheet1.Cells(e.Row, 0).Text

            ' Example: "80C - Life insurance" gives "80C" in column 0 and "Life insurance" in
            ' column 1. Split cuts at every hyphen but only parts 0 and 1 are used, so "A-B-C"
            ' gives "A" and "B" and drops "C".
            sprDeduct8_Sheet1.Cells(e.Row, 0).Text = Trim(Split(spVal, "-")(0))
            sprDeduct8_Sheet1.Cells(e.Row, 1).Text = Trim(Split(spVal, "-")(1))

        End If

        ' The focus moves to column 2 whether or not a split took place, ready for the next entry
        ' in the row.
        sprDeduct8_Sheet1.SetActiveCell(e.Row, 2)

    End Sub
    ''' <summary>
    ''' Same steps as the sprDeduct8 handler, but on the sprSTCG4 grid's first three columns.
    ''' </summary>
    Private Sub sprSTCG4_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG4.ComboCloseUp

        Dim spVal As String = ""

        If sprSTCG4_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then

            spVal = sprSTCG4_Sheet1.Cells(e.Row, 0).Text

            sprSTCG4_Sheet1.Cells(e.Row, 0).Text = Trim(Split(spVal, "-")(0))
            sprSTCG4_Sheet1.Cells(e.Row, 1).Text = Trim(Split(spVal, "-")(1))

        End If

        sprSTCG4_Sheet1.SetActiveCell(e.Row, 2)

    End Sub

    Private Sub sprOS2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOS2.MouseDown
        ' activeSpread is shared by every MouseDown handler here. Each click overwrites it, so it
        ' names only the grid pressed last.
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
    ''' AdvanceNext is true only for forward movement. Moving backward leaves the row count as it
    ''' is.
    ''' </summary>
    Private Sub sprSTCG1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG1.Advance
        If e.AdvanceNext = True Then
            ' Each forward advance adds exactly one blank row, for example RowCount 5 becomes 6,
            ' so entry can continue below the last row.
            sprSTCG1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSTCG1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG1.MouseDown
        activeSpread = sprSTCG1
    End Sub

    ''' <summary>
    ''' Same row-growing rule as sprSTCG1, applied to sprSTCG2's first sheet.
    ''' </summary>
    Private Sub sprSTCG2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG2.Advance
        If e.AdvanceNext = True Then
            sprSTCG2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSTCG2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG2.MouseDown
        activeSpread = sprSTCG2
    End Sub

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
    ''' As with the other grids, pressing the mouse on the tenant grid makes it the value of
    ''' activeSpread until another listed grid is clicked.
    ''' </summary>
    Private Sub sprTenantDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub

End Class
