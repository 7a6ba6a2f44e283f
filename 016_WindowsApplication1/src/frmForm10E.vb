' Partial form class holding field declarations for a Windows Forms screen: a FarPoint Spread grid
' with its sheet, labels and text boxes whose names refer to an annexure IV, an assessment-year
' masked box, a checked list, an upload button, address fields and a state combo box. WithEvents
' lets handlers in other parts of the partial class attach through Handles clauses. The imports
' let the class use Spread, Crystal Reports, printing and Math members without qualifying them.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmForm10E
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtReliefAnxIV As System.Windows.Forms.TextBox
    Friend WithEvents txtItem11AnxIV As System.Windows.Forms.TextBox
    Friend WithEvents txtItem10AnxIV As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The sheet is declared as its own field, so code can use it without going through the grid's
    ''' Sheets collection.
    ''' </summary>
    Friend WithEvents sprAnnexureIV As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAnnexureIV_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtTaxPayableAnxIV As System.Windows.Forms.TextBox
    Friend WithEvents txtAvgRateAnxIV As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxAnxIV As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalIncAnxIV As System.Windows.Forms.TextBox
    Friend WithEvents txtPensionAnxIV As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    ''' <summary>
    ''' Accepted input is limited by the Mask property, which is set outside these declarations.
    ''' </summary>
    Friend WithEvents txtAY As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' A CheckedListBox keeps a separate checked state for each item, so several entries can be
    ''' ticked at once.
    ''' </summary>
    Friend WithEvents chkAnnexure As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents txtTown As System.Windows.Forms.TextBox
    Friend WithEvents txtPeremises As System.Windows.Forms.TextBox
    Friend WithEvents txtRoad As System.Windows.Forms.TextBox
    Friend WithEvents txtArea As System.Windows.Forms.TextBox
    Friend WithEvents txtPin As System.Windows.Forms.TextBox
    Friend WithEvents txtFlat As System.Windows.Forms.TextBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' These are class-level fields, so every method shares them and their values persist between
    ''' calls.
    ''' </summary>
    Dim i, j As Integer
    ''' <summary>
    ''' Const values are fixed at compile time and cannot be changed while the program runs.
    ''' </summary>
    Const ROMAN_CAPITAL As Integer = 1
    Const ROMAN_SMALL As Integer = 2

End Class
