' Declares the WithEvents controls and the form-level state fields of the partial frmSalary form.
' WithEvents lets these controls raise events to handlers that use Handles clauses. No state field
' has an initializer, so each starts at its type's default value.
Imports System.Drawing.Printing
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtStandardDed As TextBox
    Friend WithEvents chkStandardDed As CheckBox
    Friend WithEvents lblNewTaxRegime As Label
    Friend WithEvents txtNewTaxRegime As TextBox
    Friend WithEvents Label79 As Label
    Friend WithEvents picForm16 As PictureBox
    Friend WithEvents picNew As PictureBox
    Friend WithEvents txtexgrecia As TextBox
    Friend WithEvents Label80 As Label

#Region "Initialisation"
    Dim intEmployerId As Integer
    Dim intPreEmployerId As Integer
    Dim intEmpId As Integer
    Dim intSal16Col As Integer
    Dim blnSave As Boolean
    Dim blnBCDM As Boolean
    Dim flagForOther As Boolean

    ''' <summary>
    ''' Each Double starts at 0 until it is assigned.
    ''' </summary>
    Dim dblLeaveSalExempt As Double
    Dim dblGratuityExempt As Double
    Dim dblVRSAmtExempt As Double
    Dim dblPensionExempt As Double
    Dim dblProfitInLieuOfSalary As Double
    Dim dblTotalArrears As Double
    Dim dblSuperAnnuExempt As Double
    Dim dblTaxableCompensation As Double
    Dim blnNext, blnBack, blnCntrl As Boolean
    ''' <summary>
    ''' Despite its prefix, strMonth holds an Int16 (range -32768 to 32767), not text.
    ''' </summary>
    Dim strMonth As Int16
    Dim blnFormChang As Boolean
    ''' <summary>
    ''' The array has no bounds, so it is Nothing until assigned, and reading Length or an element
    ''' before then throws NullReferenceException.
    ''' </summary>
    Dim strSalItemList() As String
    Dim strSal_17Type As String
    Dim dblNewTaxRegimeInc As Double
    ''' <summary>
    ''' The table is Nothing until a DataTable is assigned to it.
    ''' </summary>
    Dim dtTaxRate As DataTable
#End Region

End Class
