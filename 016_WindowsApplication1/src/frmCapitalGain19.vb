Partial Public Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private dblDeemedSTCG As Double = 0
    Private dblDeemedLTCG As Double = 0

    Private blnImportExcel As Boolean = False

    Private blnFII As Boolean = False
    Private blnMaxi As Boolean = False

    Private blnFormLoad As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, never from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is still released if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
