' Declares the control fields and a few instance variables of the frmUtilizationOfFund23 Windows
' Forms form: text boxes, labels, combo boxes, buttons, tab pages, picture boxes, a timer and
' FarPoint spreadsheet controls with their sheet views. Each control field is Friend WithEvents,
' so any method in the class with a Handles clause on it is wired up when the field is assigned,
' and other code in the same assembly can read or set it. The three Dim fields at the end are
' private state for each form instance, shared by all of its methods. The Imports take effect only
' within this source file. The Excel alias lets interop types be written as Excel.Name, and
' importing System.Math and System.Double brings their shared members, such as Round or MaxValue,
' into unqualified scope.
#Region "Imports"
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Double

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to any of these WithEvents fields detaches Handles-clause handlers
    ''' from the old control and attaches them to the new one, so a control swapped at run time
    ''' keeps its event wiring, while setting a field to Nothing silently stops its events from
    ''' reaching those handlers.
    ''' </summary>
    Friend WithEvents txtIncomeChargeable11B As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cboYesno As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' FpSpread fields hold the visible FarPoint spreadsheet controls, and the matching _Sheet1
    ''' fields hold SheetView objects; cell values are reached through a SheetView's Cells
    ''' collection rather than through the FpSpread control itself.
    ''' </summary>
    Friend WithEvents sprIncUS10 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIncUS10_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtBusinessTrustIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtIncomeHeldUnderTrust As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtAccumulatedAmtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtUs10ExemptAmtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtExemption11C As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtDeemedToBeApplied As System.Windows.Forms.TextBox
    Friend WithEvents txtAmtApplied As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblER As System.Windows.Forms.Label
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents SchVC2 As System.Windows.Forms.Button
    Friend WithEvents btn115BBI As System.Windows.Forms.Button
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents txtPartB34v As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB34iv As System.Windows.Forms.TextBox
    Friend WithEvents txtSumPartB36 As System.Windows.Forms.TextBox
    Friend WithEvents txttotalPartB34vi As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB34iii As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB34ii As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB34i As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB35 As System.Windows.Forms.TextBox
    Friend WithEvents txttotalPartB33x As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB33ix As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB33ii As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB33viii As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB33v As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB33vi As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB33iii As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB33vii As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB33iv As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB33i As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB32 As System.Windows.Forms.TextBox
    Friend WithEvents txtPartB31 As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents SprScheduleR As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SprScheduleR_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchJB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btn115B1 As System.Windows.Forms.Button
    Friend WithEvents btnET1 As System.Windows.Forms.Button
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents sprSchLNamePY As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchLNamePY_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchK_PointD As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchK_PointD_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchK_PointC As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchK_PointC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchK_PointA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchK_PointA_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprSchK_PointB As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchK_PointB_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label519 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label517 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents btnCopyTrusteeDtls As System.Windows.Forms.Button
    Friend WithEvents pnlPartB3 As System.Windows.Forms.Panel
    Friend WithEvents btnVC1 As System.Windows.Forms.Button
    Friend WithEvents btnSchIB2 As System.Windows.Forms.Button
    Friend WithEvents txtt2VoluntaryContributions As System.Windows.Forms.TextBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents txtIncomeChargeable113 As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents btnSchAclose As System.Windows.Forms.Button
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a Tick handler may update these
    ''' controls directly without Invoke, and it fires only while Enabled is True.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cboBP As System.Windows.Forms.ComboBox
    Friend WithEvents cboCG As System.Windows.Forms.ComboBox
    Friend WithEvents cboOS As System.Windows.Forms.ComboBox
    Friend WithEvents cboHP As System.Windows.Forms.ComboBox
    Friend WithEvents txtSchAIPassThroughIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents picAuditdetails As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTrustslab As System.Windows.Forms.Label
    Friend WithEvents lbltaxrate As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label

#Region "Variable Declaration"


#End Region


#Region "Variable Declaration Part B3"
    ''' <summary>
    ''' Dim fields at class level are Private to this form instance and start at their type
    ''' defaults, so any read of dblTrustBP before it is assigned yields 0.
    ''' </summary>
    Dim dblTrustBP As Double 'Trust BP value used in Save functions only (Sch I-C)
    ''' <summary>
    ''' strSchName starts as Nothing rather than an empty string, so calling a String member on it
    ''' before assignment throws NullReferenceException, while the &amp; operator and
    ''' String.IsNullOrEmpty treat it as empty.
    ''' </summary>
    Dim strSchName As String
    ''' <summary>
    ''' intSchRow is an Int16, so it holds -32768 to 32767 and starts at 0; with integer overflow
    ''' checks left on, storing 32768 or more raises OverflowException.
    ''' </summary>
    Dim intSchRow As Int16
#End Region

End Class
