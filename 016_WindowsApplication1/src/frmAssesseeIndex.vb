' Holds per-instance state for a designer-generated Windows form: Boolean flags, integer indexes
' and sizes, strings and a double, each starting at its type default (False, 0 or Nothing) until
' set.
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    Dim ctrl1 As Control
    Dim clColour As Color
    Public openCtrl As Control
    Dim blnClose, blnLoadAss, blnFormLoad, blnLockAssessee, blnReadOnlyMode As Boolean
    Dim blnIncomeHeadSearch, blnPlusIncomeHead, blnRemark, blnSingleAssessee As Boolean
    Dim intPrevAssesseeNo, intAssesseeListIndex As Integer
    Public OpenHeight, OpenFlag, ctrlHeight, ctrlWidth, OpenWidth As Integer
    ''' <summary>
    ''' These are Boolean despite their prefix, so they hold only True or False.
    ''' </summary>
    Public intToptoBottom, intToptoBottom2 As Boolean
    Dim strResponse, strIntimationFile, strPwdShow, strAssNo, strInt143 As String
    Dim dblReturnFile As Double

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
