' Declares the designer side of a Windows form, whose constructor builds its controls through
' InitializeComponent and whose Dispose releases the components container before the base form's
' cleanup.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.CalcEngine
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim blnFormload As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose, not from a finalizer, and
            ' only if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
