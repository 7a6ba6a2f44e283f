' Declares controls and fields for a designer-generated Windows Forms form: two radio buttons, a
' button, and two private fields.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods handle these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents rdoAdvanceTax As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTaxdetail As System.Windows.Forms.RadioButton
    Friend WithEvents Button2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level makes these fields private to the form.
    ''' </summary>
    Dim strAdvAY As String
    Dim dtTaxRate As DataTable

End Class
