' Fills two grids, sprDEP and sprDCG, from fixed cells of the sprDPM and sprDOA grids. When either
' grid raises its Change event, the value in its row 13, column 2 is copied onward to another
' sheet. Cal_DEP_DCG does the copying into the two grids, and the two handlers forward the
' results. This code never writes row 13 itself.
#Region "Imports"
Imports System
Imports System.Math
Imports System.Convert
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms
#End Region
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every value goes through Val, so a blank or non-numeric source cell arrives as 0. sprDEP
    ''' takes sprDPM row 15 and sprDOA row 11. sprDCG takes sprDPM row 18 and sprDOA row 14. Rows 4,
    ''' 5 and 9 of column 2 are not written.
    ''' </summary>
    Private Sub Cal_DEP_DCG()

        Me.sprDEP_Sheet1.Cells(1, 2).Value = Val(Me.sprDPM_Sheet1.Cells(15, 1).Value)
        Me.sprDEP_Sheet1.Cells(2, 2).Value = Val(Me.sprDPM_Sheet1.Cells(15, 2).Value)
        Me.sprDEP_Sheet1.Cells(3, 2).Value = Val(Me.sprDPM_Sheet1.Cells(15, 3).Value)
        Me.sprDEP_Sheet1.Cells(6, 2).Value = Val(Me.sprDOA_Sheet1.Cells(11, 2).Value)
        Me.sprDEP_Sheet1.Cells(7, 2).Value = Val(Me.sprDOA_Sheet1.Cells(11, 3).Value)
        Me.sprDEP_Sheet1.Cells(8, 2).Value = Val(Me.sprDOA_Sheet1.Cells(11, 4).Value)
        Me.sprDEP_Sheet1.Cells(10, 2).Value = Val(Me.sprDOA_Sheet1.Cells(11, 5).Value)
        Me.sprDEP_Sheet1.Cells(11, 2).Value = Val(Me.sprDOA_Sheet1.Cells(11, 6).Value)
        Me.sprDEP_Sheet1.Cells(12, 2).Value = Val(Me.sprDOA_Sheet1.Cells(11, 7).Value)
        Me.sprDCG_Sheet1.Cells(1, 2).Value = Val(Me.sprDPM_Sheet1.Cells(18, 1).Value)
        Me.sprDCG_Sheet1.Cells(2, 2).Value = Val(Me.sprDPM_Sheet1.Cells(18, 2).Value)
        Me.sprDCG_Sheet1.Cells(3, 2).Value = Val(Me.sprDPM_Sheet1.Cells(18, 3).Value)
        Me.sprDCG_Sheet1.Cells(6, 2).Value = Val(Me.sprDOA_Sheet1.Cells(14, 2).Value)
        Me.sprDCG_Sheet1.Cells(7, 2).Value = Val(Me.sprDOA_Sheet1.Cells(14, 3).Value)
        Me.sprDCG_Sheet1.Cells(8, 2).Value = Val(Me.sprDOA_Sheet1.Cells(14, 4).Value)
        Me.sprDCG_Sheet1.Cells(10, 2).Value = Val(Me.sprDOA_Sheet1.Cells(14, 5).Value)
        Me.sprDCG_Sheet1.Cells(11, 2).Value = Val(Me.sprDOA_Sheet1.Cells(14, 6).Value)
        Me.sprDCG_Sheet1.Cells(12, 2).Value = Val(Me.sprDOA_Sheet1.Cells(14, 7).Value)


    End Sub

    ''' <summary>
    ''' Passes sprDCG's row 13 value, converted through Val, into sprSTCG row 50, column 4.
    ''' </summary>
    Private Sub sprDCG_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDCG.Change
        Me.sprSTCG_Sheet1.Cells(50, 4).Value = Val(Me.sprDCG_Sheet1.Cells(13, 2).Value)
    End Sub

    ''' <summary>
    ''' Does the same for sprDEP, writing its row 13 value into sprSchBP row 27, column 5.
    ''' </summary>
    Private Sub sprDEP_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDEP.Change
        Me.sprSchBP_Sheet1.Cells(27, 5).Value = Val(Me.sprDEP_Sheet1.Cells(13, 2).Value)
    End Sub
End Class
