' Windows Forms dialog class whose constructor builds the designer-declared controls and whose
' Dispose override releases the component container before the base form. The WithEvents control
' fields let event handlers be attached with Handles clauses. The plain fields at the end hold
' per-form state that stays alive between this form's event handlers.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChallan281
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls are created here, so anything touching the WithEvents fields must run after this
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso skips the container when it is Nothing, and managed components are released
            ' only when disposing is True, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, base Form disposal still runs if releasing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboDrawn As System.Windows.Forms.ComboBox
    Friend WithEvents txtcheque As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents updwnTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents updwnLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents txtAddress5 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailID As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents picIE As System.Windows.Forms.PictureBox
    Friend WithEvents picCrome As System.Windows.Forms.PictureBox
    Friend WithEvents chkNSDL As System.Windows.Forms.CheckBox
    Friend WithEvents lblSec139 As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Class-level Dim makes these fields Private and shared by every method of this form instance.
    ''' </summary>
    Dim dr As DataRow
    Dim ds As DataSet
    Dim dt As DataTable
    ''' <summary>
    ''' Starts as False and lnChallanId starts at 0 until code assigns them.
    ''' </summary>
    Dim blnAddNew As Boolean
    Dim lnChallanId As Integer
    Dim strChallanAY As String = ""
End Class
