' Declares the fields of a Windows Forms form, along with a few private state fields. Most of the
' controls are link labels, plus a radio button, check box, combo box, picture box, panel and
' plain label. Each control field is declared WithEvents, so event handlers can attach to it
' through Handles clauses rather than AddHandler calls. Nothing here creates the controls, so
' every field stays Nothing until it is assigned.
Imports DITUtility.UtilityFunctions
Imports System.Security.Cryptography
Imports System.Math
Imports System.ServiceProcess

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmQuickLinks
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls directly, not only the
    ''' form itself.
    ''' </summary>
    Friend WithEvents lblUploadFormBB As System.Windows.Forms.LinkLabel
    Friend WithEvents lblIntiOrd As System.Windows.Forms.LinkLabel
    Friend WithEvents lblRestification As System.Windows.Forms.LinkLabel
    Friend WithEvents lblloginmyaccount As System.Windows.Forms.LinkLabel
    Friend WithEvents lblChangeSecreteQuestion As System.Windows.Forms.LinkLabel
    Friend WithEvents lbloOtstandingTaxDemand As System.Windows.Forms.LinkLabel
    Friend WithEvents lblEriLogin As System.Windows.Forms.LinkLabel
    Friend WithEvents lblForgotPassword As System.Windows.Forms.LinkLabel
    Friend WithEvents lblAISReport As System.Windows.Forms.LinkLabel
    Friend WithEvents lblAckReturnForm As System.Windows.Forms.LinkLabel
    Friend WithEvents lblNDSL As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLinkaadharStatus As System.Windows.Forms.LinkLabel
    Friend WithEvents rdb3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblChangePassword As System.Windows.Forms.LinkLabel
    Friend WithEvents lblMyprofile As System.Windows.Forms.LinkLabel
    Friend WithEvents lblUploadedITR As System.Windows.Forms.LinkLabel
    Friend WithEvents lblJson As System.Windows.Forms.LinkLabel
    Friend WithEvents lblprevalidate As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDematAccount As System.Windows.Forms.LinkLabel
    Friend WithEvents lblEverifywithoughtpass As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' These keep generic numbered names, so only their handlers and captions tell them apart.
    ''' </summary>
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkITR As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' These short type names resolve to the same Windows Forms types as the fully qualified
    ''' declarations above.
    ''' </summary>
    Friend WithEvents lblNewPANAllotment As LinkLabel
    Friend WithEvents lblNewTaxRegime As LinkLabel
    Friend WithEvents lblNewTaxRegimeDtls As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents chkEdge As CheckBox
    Friend WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkAAdharStatus As LinkLabel
    Friend WithEvents LinkKnowYourAO As LinkLabel
    Friend WithEvents LinkITRStatus As LinkLabel
    Friend WithEvents LinkPANVerify As LinkLabel
    Friend WithEvents lblForm10IC As LinkLabel
    Friend WithEvents lblChromeDriver As LinkLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblLargeFile As LinkLabel
    Friend WithEvents cboAY As ComboBox

    ''' <summary>
    ''' At class level Dim declares a Private field, so these behave like the Private fields beside
    ''' them, and the DataTable stays Nothing until assigned.
    ''' </summary>
    Dim dtQuiAssessee As DataTable
    ''' <summary>
    ''' Long holds 64-bit values, wider than the Integer fields below, and all of these numeric
    ''' fields start at zero.
    ''' </summary>
    Dim IntAssesseeNoQuick As Long
    Private totalItemPresent As Integer
    Dim intRegSrNo As Integer
    ''' <summary>
    ''' Starts as Nothing until assigned, so code that reads it first must allow for that.
    ''' </summary>
    Private strWebBrowser As String
    Dim linkname As String

End Class
