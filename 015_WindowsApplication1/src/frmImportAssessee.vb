' Declares the designer-side half of a Windows Forms dialog that holds two FarPoint spread grids,
' a panel of buttons, two radio buttons and path text boxes. Each control is a WithEvents field,
' so event handlers in the other part of this partial class can attach with Handles clauses. The
' constructor must run InitializeComponent before any control field is read. Dispose releases the
' designer's component container and then the base form.
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports WindowsApplication1.General_Class_Windows

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmImportAssessee
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if releasing the component container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), not from the
            ' finalizer; it stays Nothing when no container-owned components such as the tooltip
            ' or menu were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form then releases its window handle and child controls, so this call must
            ' stay last.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The WithEvents fields are Nothing until InitializeComponent assigns them, and Friend access
    ''' lets other code in this assembly reach each control.
    ''' </summary>
    Friend WithEvents pnlDataBase As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnOldData As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnCancle As System.Windows.Forms.Button
    Friend WithEvents btnSelectedAssessee As System.Windows.Forms.Button
    ''' <summary>
    ''' Each FpSpread grid is paired with the SheetView declared right after it.
    ''' </summary>
    Friend WithEvents sprAssesseeImport As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAssesseeImport_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnImportLicense As System.Windows.Forms.Button
    Friend WithEvents btnUpdateAssessee As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents btnUpdateBank As System.Windows.Forms.Button
    Friend WithEvents btnAuditor As System.Windows.Forms.Button
    Friend WithEvents btnImportFromIter As System.Windows.Forms.Button
    Friend WithEvents btnAuth As System.Windows.Forms.Button
    Friend WithEvents chkShowAll As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents rdoXML As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFromDataBase As System.Windows.Forms.RadioButton
    Friend WithEvents pnlXML As System.Windows.Forms.Panel
    Friend WithEvents sprIncomeDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIncomeDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnLoadFile As System.Windows.Forms.Button
    Friend WithEvents btnBrowseData As System.Windows.Forms.Button
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnSaveXMLToDB As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnLoadPerDetail As System.Windows.Forms.Button

    ''' <summary>
    ''' Created with the form, so it is an empty DataTable rather than Nothing before any code fills
    ''' it.
    ''' </summary>
    Dim dtold As New DataTable
    ''' <summary>
    ''' Holds Nothing until some member assigns a path.
    ''' </summary>
    Dim DBTPLicensePath As String

    ''' <summary>
    ''' Any control setup written after InitializeComponent sees fully created controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
