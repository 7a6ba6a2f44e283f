' Partial form class holding a spreadsheet control for a capital gain breakup, plus groups of five
' Double fields shared by the form's code; all start at zero. Disposal releases the designer's
' component container before the base form.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCGAdvanceTax
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents sprCapitalGainBreakUp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCapitalGainBreakUp_Sheet1 As FarPoint.Win.Spread.SheetView

    Dim dblShortFall1, dblShortFall2, dblShortFall3, dblShortFall4, dblShortFall5 As Double
    ''' <summary>
    ''' These share five suffixes with the dblWin and dblVDA groups, so each suffix has one value in
    ''' each group.
    ''' </summary>
    Dim dbl1605, dbl1609, dbl1612, dbl1603, dbl3103 As Double

    Dim dblWin1605 As Double
    Dim dblWin1609 As Double
    Dim dblWin1612 As Double
    Dim dblWin1603 As Double
    Dim dblWin3103 As Double

    Dim dblVDA1605 As Double
    Dim dblVDA1609 As Double
    Dim dblVDA1612 As Double
    Dim dblVDA1603 As Double
    Dim dblVDA3103 As Double

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if disposing the container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
