Partial Public Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Global Variables"
    Dim DistrictCodeList As New List(Of String)
    Dim StateCodeList As New List(Of String)
    Dim LocalityCodeList As New List(Of String)
    Dim PostOfficeCodeList As New List(Of String)
#End Region

    Public Sub New()
        InitializeComponent()
        ' Joined to the main window before it is shown, as frm10B is: Mono hangs when a shown form is made an MDI child.
        MdiParent = frmMainForm
        ' Maximized in Load: under Mono an MDI child that also sizes itself to its content (AutoSize) is resized without end.
        AutoSize = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skipped on finalizer calls and when no components were ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form still releases its resources even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
