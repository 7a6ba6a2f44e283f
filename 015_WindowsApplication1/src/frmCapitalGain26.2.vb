' Windows form part that keeps flags and running totals in fields, builds its designer controls on
' construction, and releases designer components before base disposal.
Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim dblDeemedSTCG As Double = 0, dblDeemedLTCG As Double = 0
    Private blnImportExcel As Boolean = False
    Dim blnFII As Boolean = False
    Dim blnMaxi As Boolean = False

    Dim blnFormLoad As Boolean = False
    Dim blnfillfromAIS As Boolean = False
    Dim dblExemption54F As Double = 0
    Public dblTotalCostOfImprovement As Double = 0
    Public dblTotalCostOfImprovementWithIndexation As Double = 0
    Dim blnRefreshImprovementDetails As Boolean = False
    Dim dblDeemedLTCGYes As Double = 0, dblDeemedLTCGNo As Double = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, and only if the designer created
            ' a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
