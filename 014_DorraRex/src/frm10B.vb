' Windows Forms form marked as designer-generated; its Dim fields are private to each instance and
' start as False or Nothing.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm10B
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim blnSave As Boolean
    Dim strPAN As String
    Dim dt As DataTable
    Dim strSavedFile As String
End Class
