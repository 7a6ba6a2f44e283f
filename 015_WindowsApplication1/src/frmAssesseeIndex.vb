' Declares part of a Windows Forms form class: designer-managed controls and menu items, a timer,
' a background worker, and private and public state fields. The fields are visible to every part
' of this partial class. Public fields can also be read and set from outside the form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing until code assigns a container to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers with Handles clauses in any part of this partial class attach to
    ''' these controls, and they rebind whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents TimerLastseen As Timer
    Friend WithEvents ChkITRU As CheckBox
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents UpdateAuditFileDetailsAllAssesseeToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' DoWork runs off the UI thread, so form controls should only be touched from its
    ''' ProgressChanged or RunWorkerCompleted events.
    ''' </summary>
    Friend WithEvents bgWorkAuditReportFileDtls As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label62 As Label
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents DeleteDuplicateBankDetailsForAllAssesseeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Picdel143 As PictureBox
    Friend WithEvents Picdel154 As PictureBox
    Friend WithEvents DeleteReturnFileDetails As ToolStripMenuItem

    Dim ctrl1 As Control
    Dim clColour As Color
    Public openCtrl As Control
    Dim blnClose As Boolean
    Dim blnLoadAss As Boolean
    Dim blnFormLoad As Boolean
    Dim blnLockAssessee As Boolean
    Dim blnReadOnlyMode As Boolean
    Dim blnIncomeHeadSearch As Boolean
    Dim blnPlusIncomeHead As Boolean
    Dim blnRemark As Boolean
    Dim blnSingleAssessee As Boolean
    Dim intPrevAssesseeNo As Integer
    Dim intAssesseeListIndex As Integer
    Public OpenHeight As Integer
    Public OpenFlag As Integer
    Public ctrlHeight As Integer
    Public ctrlWidth As Integer
    Public OpenWidth As Integer
    Public intToptoBottom As Boolean
    Public intToptoBottom2 As Boolean
    Dim strResponse As String
    Dim strIntimationFile As String
    Dim strPwdShow As String
    Dim strAssNo As String
    Dim strInt143 As String
    Dim dblReturnFile As Double
    Dim strNotsetNewTaxRegime As String

    ''' <summary>
    ''' Starts at zero until assigned.
    ''' </summary>
    Private currentPosition As Integer

End Class
