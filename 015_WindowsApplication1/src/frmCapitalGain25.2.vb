Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Each new form starts with zero totals and every flag False.
    ''' </summary>
    Private dblDeemedSTCG As Double = 0
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Private dblDeemedLTCG As Double = 0
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Private blnImportExcel As Boolean = False
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Private blnFII As Boolean = False
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Private blnMaxi As Boolean = False
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Private blnFormLoad As Boolean = False
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Private blnfillfromAIS As Boolean = False
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Private blnRoundofffillfromAISAmt As Boolean = False
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Private dblExemption54F As Double = 0
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Public dblTotalCostOfImprovement As Double = 0
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Public dblTotalCostOfImprovementWithIndexation As Double = 0
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Private blnRefreshImprovementDetails As Boolean = False
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Private dblDeemedLTCGYes As Double = 0
#Enable Warning IDE1006 ' Naming Styles
#Disable Warning IDE1006 ' Naming Styles
    Private dblDeemedLTCGNo As Double = 0
#Enable Warning IDE1006 ' Naming Styles

    ''' <summary>
    ''' Controls built by InitializeComponent stay Nothing until it returns, so any setup touching
    ''' them must follow this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already be finalized, so components is touched only on an explicit
            ' Dispose. It stays Nothing if the form holds no such components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its window handle and controls even
            ' if disposing the component list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
