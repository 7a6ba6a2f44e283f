' Declares the Windows Forms form class's controls and private working state: buttons, labels,
' panels and FarPoint Spread grids for the 80DD, 80LA, 80IAC and 80U detail sections, plus running
' amounts, flags and a button cell type. The controls are declared WithEvents, so methods of this
' class can bind to their events with Handles clauses.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports WindowsApplication1.BL_Direct
Imports System.Data.OleDb
Imports BriteRex.API21
Imports Newtonsoft.Json
Imports RestSharp
Imports CrystalDecisions.CrystalReports.Engine
Imports ElvaTec

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnSave80DDDetails As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Spread grid and its SheetView are declared as a pair. Cell data is reached through the
    ''' sheet field, not the grid itself.
    ''' </summary>
    Friend WithEvents spr80DDDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80DDDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnshow80LAdetails As System.Windows.Forms.Button
    Friend WithEvents btnshow80IACdetails As System.Windows.Forms.Button
    Friend WithEvents pnlsch80LA As System.Windows.Forms.Panel
    Friend WithEvents Label521 As System.Windows.Forms.Label
    Friend WithEvents txtsch80LATotal As System.Windows.Forms.TextBox
    Friend WithEvents sprsch80LA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprsch80LA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnclose80LA As System.Windows.Forms.Button
    Friend WithEvents Btnsave80LADetails As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents pnlsch80IAC As System.Windows.Forms.Panel
    Friend WithEvents sprSch80IAC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSch80IAC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnclose80IAC As System.Windows.Forms.Button
    Friend WithEvents btnsave80IAC As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents pnl80UDetails As System.Windows.Forms.Panel
    Friend WithEvents btnclose80UDetails As System.Windows.Forms.Button
    Friend WithEvents btnSave80UDetails As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents spr80UDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr80UDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnshow80Udetails As System.Windows.Forms.Button
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Public, so code outside the form can read or set it. It starts at 0 until assigned.
    ''' </summary>
    Public int80CCERow As Integer

    Private dblDepreciation As Double

    ''' <summary>
    ''' These Double fields start at 0 until a method of the class assigns them.
    ''' </summary>
    Private dblPTLTCG10 As Double
    Private dblPTLTCG20 As Double
    Private dblPTLTCG112A As Double
    Private dblPTSTCG15 As Double
    Private dblPTSTCGApp As Double

    Private dblAmtDed80DD As Double
    Private dblAmtDed80U As Double

    ''' <summary>
    ''' Dim at class level makes these private to the class, and they start as False.
    ''' </summary>
    Dim blnNext As Boolean
    Dim blnBack As Boolean

    Private blnCrtl As Boolean
    Private blnFormLoad As Boolean
    Private blnNoteChange As Boolean

    ''' <summary>
    ''' The cell type comes from FarPoint.Win.Spread.CellType and stays Nothing until an instance is
    ''' assigned.
    ''' </summary>
    Private btnCell As ButtonCellType

End Class
