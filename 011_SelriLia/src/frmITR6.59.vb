' Wires several FarPoint Spread grids on this form to small event handlers. Three grids have
' ComboCloseUp handlers that take a picked "code - description" entry in column 0 and split it
' into a code in column 0 and a description in column 1. Each grid's MouseDown handler stores that
' grid in activeSpread, so the field holds whichever grid was pressed last. Two of the short-term
' capital gain grids also grow by one row when the user advances forward off the sheet.
Imports System.Math

Imports Microsoft.Office.Interop
Imports System.DBNull
Imports SelriLia.Ribbon_Setup
Imports SelriLia.TPData
Imports SelriLia.ClsGrid
Imports SelriLia.TPITRMod1
Imports System.Data.OleDb
Imports Microsoft
Imports System.Object
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after the user closes a combo in the row e.Row. The text before the first hyphen stays
    ''' in column 0 and the text after it goes to column 1, both trimmed, so "80C - Life cover"
    ''' becomes "80C" and "Life cover". Only the first two hyphen-separated pieces are used: "A-B-C"
    ''' gives "A" and "B", and "C" is dropped.
    ''' </summary>
    Private Sub sprOS2_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim b As String = ""
        ' Split on a string with no hyphen returns a single element, so index (1) would throw.
        ' This check leaves text without a hyphen unchanged.
        If sprOS2_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            ' The original text is copied into b first because the next line overwrites column 0
            ' before column 1 is filled from it.
            b = sprOS2_Sheet1.Cells(e.Row, 0).Text
            sprOS2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(b, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(b, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Splits a picked entry the same way as the sprOS2 handler, then moves focus on within the
    ''' row.
    ''' </summary>
    Private Sub sprDeduct8_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduct8.ComboCloseUp
        Dim b As String = ""
        If sprDeduct8_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            b = sprDeduct8_Sheet1.Cells(e.Row, 0).Text
            sprDeduct8_Sheet1.Cells(e.Row, 0).Text = Trim(Split(b, "-")(0))
            sprDeduct8_Sheet1.Cells(e.Row, 1).Text = Trim(Split(b, "-")(1))
        End If
        ' Puts the cursor in column 2, the first cell after the two just filled. This runs whether
        ' or not a split happened.
        sprDeduct8_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Uses the same split as the sprDeduct8 handler for this grid, with the same hyphen rule and
    ''' the same move to column 2.
    ''' </summary>
    Private Sub sprSTCG4_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG4.ComboCloseUp
        Dim b As String = ""
        If sprSTCG4_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            b = sprSTCG4_Sheet1.Cells(e.Row, 0).Text
            sprSTCG4_Sheet1.Cells(e.Row, 0).Text = Trim(Split(b, "-")(0))
            sprSTCG4_Sheet1.Cells(e.Row, 1).Text = Trim(Split(b, "-")(1))
        End If
        sprSTCG4_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Each MouseDown handler below overwrites the shared activeSpread field with its own grid. The
    ''' field therefore always points at the grid pressed most recently.
    ''' </summary>
    Private Sub sprOS2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOS2.MouseDown
        activeSpread = sprOS2
    End Sub

    Private Sub sprOSOther_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOSOther.MouseDown
        activeSpread = sprOSOther
    End Sub

    Private Sub sprPLDetails1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails1.MouseDown
        activeSpread = sprPLDetails1
    End Sub

    Private Sub sprPLDetails2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails2.MouseDown
        activeSpread = sprPLDetails2
    End Sub

    Private Sub sprPLDetails3_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails3.MouseDown
        activeSpread = sprPLDetails3
    End Sub

    Private Sub sprPLDetails4_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails4.MouseDown
        activeSpread = sprPLDetails4
    End Sub

    Private Sub sprRawmaterial_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprRawmaterial.MouseDown
        activeSpread = sprRawmaterial
    End Sub

    Private Sub sprSch10A_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSch10A.MouseDown
        activeSpread = sprSch10A
    End Sub

    Private Sub sprSch10AA_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSch10AA.MouseDown
        activeSpread = sprSch10AA
    End Sub

    Private Sub sprSchBA_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    Private Sub sprSchUD_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchUD.MouseDown
        activeSpread = sprSchUD
    End Sub

    Private Sub sprShareHolder_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprShareHolder.MouseDown
        activeSpread = sprShareHolder
    End Sub

    ''' <summary>
    ''' When the user advances forward past the sheet's edge (AdvanceNext is True), one empty row is
    ''' added so entry can continue. Advancing backward leaves the row count unchanged.
    ''' </summary>
    Private Sub sprSTCG1_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG1.Advance
        If e.AdvanceNext Then
            ' The sheet grows by exactly one row per forward advance, so repeated advances keep
            ' adding rows with no upper limit here.
            sprSTCG1_Sheet1.RowCount += 1
        End If

    End Sub

    Private Sub sprSTCG1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG1.MouseDown
        activeSpread = sprSTCG1
    End Sub

    ''' <summary>
    ''' Behaves like the sprSTCG1 Advance handler, growing this sheet by one row on each forward
    ''' advance.
    ''' </summary>
    Private Sub sprSTCG2_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG2.Advance
        If e.AdvanceNext Then
            sprSTCG2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSTCG2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG2.MouseDown
        activeSpread = sprSTCG2
    End Sub

    Private Sub sprSTCG3_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG3.MouseDown
        activeSpread = sprSTCG3
    End Sub

    Private Sub sprSTCG4_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG4.MouseDown
        activeSpread = sprSTCG4
    End Sub

    Private Sub sprTCS_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub

    Private Sub sprTDS16A_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub

    Private Sub sprTDS26QB_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTDS26QB.MouseDown
        activeSpread = sprTDS26QB
    End Sub

    ''' <summary>
    ''' This is the last grid in the activeSpread pattern. Pressing the tenant grid makes it the
    ''' target held in activeSpread until another grid is pressed.
    ''' </summary>
    Private Sub sprTenantDetails_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub

End Class
