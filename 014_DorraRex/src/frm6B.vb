' Declares the Windows Forms controls and the form-level fields of the frm6B form; no logic runs
' here. Each control field is WithEvents, so handlers in the class can bind to it with Handles
' clauses. The four fields in the Global Variables region keep state that any method of the form
' can read or change.
Imports ElvaTec
Imports BriteRex.API21
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports System.IO.Stream
Imports System.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm6B
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from anywhere in the assembly. Assigning a new object to
    ''' a WithEvents field moves its Handles-bound handlers to that object.
    ''' </summary>
    Friend WithEvents txt3ib As System.Windows.Forms.TextBox
    Friend WithEvents txt2ii As System.Windows.Forms.TextBox
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents btnGenerateXMl As System.Windows.Forms.Button
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents btnImportXML As System.Windows.Forms.Button
    Friend WithEvents txt15b As System.Windows.Forms.TextBox
    Friend WithEvents txtFRN As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents mnuSpread As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents sprDeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sprAddRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sprPreviewsheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstview As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnViolet As System.Windows.Forms.Button
    Friend WithEvents btnGreen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtUdin3CB As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label

#Region "Global Variables"
    ''' <summary>
    ''' A class-level Dim is Private and starts as False until some method sets it.
    ''' </summary>
    Dim blnSave As Boolean
    Dim strPAN As String
    ''' <summary>
    ''' Despite its prefix, this is typed As Object, so it can hold any value and member calls on it
    ''' are late-bound.
    ''' </summary>
    Dim strElements As Object
    ''' <summary>
    ''' This is Nothing until assigned, so touching its rows before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim dt As DataTable
#End Region

End Class
