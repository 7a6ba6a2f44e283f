' Declares a Windows form with a spreadsheet grid, a context menu holding an export item, a label,
' and twenty Double fields. The constructor builds the controls through the designer routine.
' Dispose releases the designer's component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCGAdvanceTax
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents sprCapitalGainBreakUp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCapitalGainBreakUp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Twenty Doubles: one row of five shortfall values and four parallel rows of five that share
    ''' the same suffixes. Each starts at zero until assigned.
    ''' </summary>
    Private dblShortFall1, dblShortFall2, dblShortFall3, dblShortFall4, dblShortFall5 As Double
    Private dbl1605, dbl1609, dbl1612, dbl1603, dbl3103 As Double
    Private dblWin1605, dblWin1609, dblWin1612, dblWin1603, dblWin3103 As Double
    Private dblVDA1605, dblVDA1609, dblVDA1612, dblVDA1603, dblVDA3103 As Double

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form still releases its handle even if disposing the
        ' container throws.
        Try
            ' Components are released only on explicit disposal, not from the finalizer path. They
            ' are skipped when the designer created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
