' Designer-generated half of a Windows Forms window that declares its controls: FarPoint Spread
' grids, each with a SheetView field, group boxes, radio buttons, panels, a context menu with
' items, save and close buttons, a tooltip and a FormChangedComponent. It also declares private
' Boolean flags, a Short counter and a DataTable for use by the rest of the partial class. The
' constructor runs InitializeComponent before anything else can touch the controls. Dispose
' releases the components container and then always calls the base Form disposal.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses elsewhere in the partial class attach to these
    ''' controls, and assigning a new object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents grbCity As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each FpSpread field is paired with a SheetView field that has the same name plus _Sheet1.
    ''' </summary>
    Friend WithEvents sprCityandPIN As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCityandPIN_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grbGroup As System.Windows.Forms.GroupBox
    Friend WithEvents sprGroup As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprGroup_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdoDueDate As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAuditor As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCity As System.Windows.Forms.RadioButton
    Friend WithEvents grbAudit As System.Windows.Forms.GroupBox
    Friend WithEvents rdoEmployer As System.Windows.Forms.RadioButton
    Friend WithEvents grbEmployer As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents rdoGroup As System.Windows.Forms.RadioButton
    Friend WithEvents grbBank As System.Windows.Forms.GroupBox
    Friend WithEvents sprBank As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBank_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents rdoBank As System.Windows.Forms.RadioButton
    Friend WithEvents grbDueDate As System.Windows.Forms.GroupBox
    Friend WithEvents sprDueDate As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDueDate_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprEmployer As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprEmployer_Sheet1 As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' The menu items are separate fields, so code can refer to each item directly without going
    ''' through the strip's Items collection.
    ''' </summary>
    Friend WithEvents mnuRenameGroup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sprAuditorDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAuditorDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents FormChangedComponent1 As WindowsApplication1.FormChangedComponent
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents mnuBankDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rdoWard As System.Windows.Forms.RadioButton
    Friend WithEvents grbWard As System.Windows.Forms.GroupBox
    Friend WithEvents sprWard As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprWard_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sprWardList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprWardList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblEmployer As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents sprSubGroup As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSubGroup_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents mnuDeleteDueDate As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These flags start as False because Boolean fields default to False until some code sets
    ''' them.
    ''' </summary>
    Private blnCity As Boolean
    Private blnAuditor As Boolean
    Private blnDueDate As Boolean
    Private blnEmplo As Boolean
    Private blnGroup As Boolean
    Private blnSubGroup As Boolean
    Private blnBank As Boolean
    Private blnWard As Boolean
    Private blnUdin As Boolean
    ''' <summary>
    ''' As a Short, this counter holds at most 32767.
    ''' </summary>
    Private intTotalGroup As Short = 0
    ''' <summary>
    ''' The table is Nothing until it is assigned, so any read before that must check for Nothing.
    ''' </summary>
    Private dtAssUdin As DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form is disposed even if disposing the container
        ' throws.
        Try
            ' A disposing value of False means managed objects must not be touched, and the
            ' container may be Nothing if no component was registered in it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
