' Partial Windows form that declares its controls as WithEvents fields, so methods in any part of
' the class can bind to their events through Handles clauses; it also holds two plain fields
' shared across those parts.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rdoAdvanceTax As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTaxdetail As System.Windows.Forms.RadioButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkTax15Per As System.Windows.Forms.CheckBox
    Friend WithEvents chkTax22Per As System.Windows.Forms.CheckBox
    Friend WithEvents btnFillChallan As System.Windows.Forms.Button
    Friend WithEvents chkPDF As System.Windows.Forms.CheckBox
    Friend WithEvents picWordPreview As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Dim at class level makes these fields private to the form, and both stay Nothing until other
    ''' code assigns them.
    ''' </summary>
    Dim strAdvAY As String
    Dim dtTaxRate As DataTable
End Class
