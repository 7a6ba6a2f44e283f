' Declares the form's controls: panels, buttons, text boxes, labels, two tab pages and four
' FarPoint spreadsheet grids, each grid paired with its sheet view. It also holds fields for a
' detail cell's position and for the active sheet. Dispose releases the component container before
' the base form.
Imports FarPoint.Win.Spread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSaveBS As System.Windows.Forms.Button
    Friend WithEvents btnDeleteBS As System.Windows.Forms.Button
    Friend WithEvents pnlBS As System.Windows.Forms.Panel
    Friend WithEvents pnlPL As System.Windows.Forms.Panel
    Friend WithEvents btnSavePL As System.Windows.Forms.Button
    Friend WithEvents btnDeletePL As System.Windows.Forms.Button
    Friend WithEvents sprPLComp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPLComp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grbBSDetail As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtBSTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents sprBSDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBSDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblHD As System.Windows.Forms.Label
    Friend WithEvents sprBSAsset As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBSAsset_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprBSLiability As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBSLiability_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAssets As System.Windows.Forms.TextBox

    Private strDetailsAcType As String
    ''' <summary>
    ''' Declared as Short, so the row and column numbers can go no higher than 32767.
    ''' </summary>
    Private intDetailRowNo, intDetailColNo As Short
    ''' <summary>
    ''' Public, so code outside the form can read or replace it, and it is Nothing until something
    ''' assigns it.
    ''' </summary>
    Public sprActiveSheet As SheetView

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
