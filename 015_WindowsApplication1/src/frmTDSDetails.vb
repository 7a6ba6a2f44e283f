' Partial designer form class holding event-bound controls and private flags, building its
' controls on construction and releasing its component container on disposal.
Imports System.IO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblChromeDriver As System.Windows.Forms.LinkLabel
    Friend WithEvents chk26ASPdf As System.Windows.Forms.CheckBox
    Friend WithEvents ChkUnclaimTDSBF As System.Windows.Forms.CheckBox

    Dim blnFormChange As Boolean
    Dim blnUnzip As Boolean
    Dim Dd As String
    Dim downloD As String

    ''' <summary>
    ''' Controls are usable only after InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if releasing the components throws.
        Try
            ' Skipped during finalization and when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
