' Declares the controls and working fields of a Windows Forms window built around a FarPoint
' spread grid, combo boxes, text boxes, image buttons and a tooltip, together with its constructor
' and disposal. The control fields are WithEvents, so event handlers elsewhere in the partial
' class can attach to them through Handles clauses. Disposal first releases the components
' container, then always hands off to the base form.
Imports System.Data
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFinalAccount
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend gives code anywhere in the same assembly access to these controls, not only this
    ''' form.
    ''' </summary>
    Friend WithEvents btnAccount1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnFinancialAccount As System.Windows.Forms.Button
    Friend WithEvents cboSavedFA3 As System.Windows.Forms.ComboBox
    Friend WithEvents btnSaveAcc2 As System.Windows.Forms.Button
    Friend WithEvents cboSavedFA1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFinalDate As System.Windows.Forms.TextBox
    Friend WithEvents txtFinalName As System.Windows.Forms.TextBox
    Friend WithEvents btnFSave As System.Windows.Forms.Button
    Friend WithEvents fpcboAccount1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnAccount2 As System.Windows.Forms.Button
    Friend WithEvents txtLHSTotal3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A SheetView holds the cells and settings of one sheet inside an FpSpread control.
    ''' </summary>
    Friend WithEvents sprAccount2_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprAccount2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents txtLHSDifference3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRHSDifference3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboFY As System.Windows.Forms.ComboBox
    Friend WithEvents txtRHSTotal3 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblFYAcc2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picFinExcel As System.Windows.Forms.PictureBox
    Friend WithEvents picFinPrint As System.Windows.Forms.PictureBox
    Friend WithEvents picFinInsertRow As System.Windows.Forms.PictureBox
    Friend WithEvents picFinMergePreview As System.Windows.Forms.PictureBox
    Friend WithEvents picFinDeleteRow As System.Windows.Forms.PictureBox
    Friend WithEvents picFinPreview As System.Windows.Forms.PictureBox
    Friend WithEvents picFinHtml As System.Windows.Forms.PictureBox
    Friend WithEvents btnViolet As System.Windows.Forms.Button
    Friend WithEvents btnGreen As System.Windows.Forms.Button
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Office interop Word document reference; it stays Nothing until some code assigns it.
    ''' </summary>
    Dim ITRDoc As Word.Document
    Dim dr As DataRow
    Dim sprFont As SheetView
    Public StrSql As String
    Public StrMergeSpread As String
    ''' <summary>
    ''' Declared as Integer rather than Boolean, so it can carry any whole number.
    ''' </summary>
    Public blnMergePreview As Integer
    Dim result As DialogResult

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent runs, so it must come before any
    ''' use of them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components container
        ' throws.
        Try
            ' A disposing value of False means the call came from finalization, where managed
            ' objects must not be touched; components can also be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
