' Designer half of a Windows form holding a data table, a row, three Double figures and a grid
' button cell type, and disposing its components.
Imports FarPoint.Win.Spread
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDeduction80G
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim dt As DataTable
    Dim dr As DataRow
    Dim dblDeductibleDed As Double
    Dim dblIncomeAftDed As Double
    Dim dblQualifyingAmount As Double
    Dim btnCell As New FarPoint.Win.Spread.CellType.ButtonCellType
    Public strDed As String

    ''' <summary>
    ''' Controls exist only after InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes base disposal run even if component disposal throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
