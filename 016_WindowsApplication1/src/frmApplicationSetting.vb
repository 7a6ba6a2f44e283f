' Declares a partial, designer-attributed form class with a check box and text box, private
' DataTable, Boolean and String fields, and one public string field.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmApplicationSetting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkpwd As System.Windows.Forms.CheckBox
    Friend WithEvents txtpwd As System.Windows.Forms.TextBox

    Dim dt As DataTable
    Dim blnCreate As Boolean
    Dim blnProductRegistered As Boolean
    Dim blnSuccess As Boolean

    Dim blnPreReq As Boolean

    Dim strSQLServerVerion As String
    Dim strDBname As String

    ''' <summary>
    ''' Public, unlike the other fields, so code outside the form can read or set it.
    ''' </summary>
    Public RegAPIBaseUrl As String

End Class
