' Designer part of a Windows form that, on disposal, releases its component container before the
' base form, and declares a Word document reference, two shared integer counters and two integer
' constants.
Imports System.Math
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports Microsoft.Office.Interop.Word
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBulkITR1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This is in Finally so the base form is still disposed when disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private ITRDoc As Word.Document

    Dim i, j As Integer
    Const ROMAN_CAPITAL As Integer = 1
    Const ROMAN_SMALL As Integer = 2

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
