' Part of the capital gain form that holds its per-instance gain totals and flags, builds its
' designer controls on construction, and frees its component container before the base form
' disposes.
Imports System.ServiceProcess
Imports System.Threading.Thread


Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim dblDeemedSTCG As Double = 0
    Dim dblDeemedLTCG As Double = 0
    Dim blnImportExcel As Boolean = False
    Dim blnFII As Boolean = False
    Dim blnMaxi As Boolean = False
    Dim blnFormLoad As Boolean = False
    Dim blnfillfromAIS As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run here so the form's controls exist before anything uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is checked for Nothing before it is disposed.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form's disposal still runs if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
