' Declares the form's shared data tables, a Boolean starting False, a background worker and an
' integer starting at zero, and builds the form's controls when constructed.
Imports System.Data.SqlClient
Imports ElvaTec
Imports System.ComponentModel
Imports System.Math

Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    Dim dtTaxDetails As New DataTable 'For Tax Reconciliation
    Dim dtAssesseeInfo As New DataTable
    Dim blnFormLoad As Boolean = False
    Dim bw As New System.ComponentModel.BackgroundWorker
    Dim intM As Integer = 0

    ''' <summary>
    ''' InitializeComponent runs first so the designer-created controls exist before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
