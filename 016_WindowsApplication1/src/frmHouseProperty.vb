' Partial Windows Forms class that declares the screen's controls: several buttons, picture boxes,
' a tooltip, a FormChangedComponent, a text box with labels, and two group boxes each paired with
' a FarPoint spread grid, its sheet and save and close buttons. The constructor builds the
' controls, and Dispose releases the designer's component container before disposing the base
' form. Form-level counters and Boolean flags are declared at the end for the form's other code to
' share.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHouseProperty
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnTaxDetails As System.Windows.Forms.Button
    Friend WithEvents btnDeduction As System.Windows.Forms.Button
    Friend WithEvents btnOS As System.Windows.Forms.Button
    Friend WithEvents picNext As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FormChangedComponent1 As FormChangedComponent
    Friend WithEvents picPreviousData As System.Windows.Forms.PictureBox
    Friend WithEvents grbTenant As System.Windows.Forms.GroupBox
    Friend WithEvents btnTenatClose As System.Windows.Forms.Button
    Friend WithEvents btnTenantSave As System.Windows.Forms.Button
    Friend WithEvents sprTenant As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTenant_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grbBorrowdCapital As System.Windows.Forms.GroupBox
    Friend WithEvents btnIntBorrowClose As System.Windows.Forms.Button
    Friend WithEvents btnIntBorrowSave As System.Windows.Forms.Button
    Friend WithEvents sprIntBorrowCap As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIntBorrowCap_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNewTaxRegime As System.Windows.Forms.TextBox
    Friend WithEvents lblNewTaxRegime As System.Windows.Forms.Label

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent assigns the WithEvents fields, and any Handles procedures are bound to
    ''' each control only once that assignment happens.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            If disposing Then
                ' components stays Nothing when no container was created, so this check avoids a
                ' null dereference.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region

    ''' <summary>
    ''' colNo starts at zero, and the Boolean flags below start as False by default.
    ''' </summary>
    Dim colNo As Integer = 0
    Dim blnValidDates As Boolean
    Dim blnNext As Boolean
    Dim blnBack As Boolean
    Dim blnCntrl As Boolean
End Class
