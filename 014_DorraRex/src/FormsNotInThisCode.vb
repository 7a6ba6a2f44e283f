' Forms that frmMainForm opens from its menu and that are not in this code: each is the smallest class
' that holds what its callers use (Show, and for frmUploadReturn the two PANs that frmWebbrowser reads).
' They show an empty window.

Public Class frm29B
    Inherits System.Windows.Forms.Form
    Public Sub New()
        Me.Text = "Form 29B"
    End Sub
End Class

Public Class frm3CEB
    Inherits System.Windows.Forms.Form
    Public Sub New()
        Me.Text = "Form 3CEB"
    End Sub
End Class

Public Class frm10BAY2023
    Inherits System.Windows.Forms.Form
    Public Sub New()
        Me.Text = "Form 10B (AY 2023-24 onwards)"
    End Sub
End Class

Public Class frmUploadReturn
    Inherits System.Windows.Forms.Form
    Friend txtAssesseePAN As New System.Windows.Forms.TextBox
    Friend txtAuditorPAN As New System.Windows.Forms.TextBox
    Public Sub New()
        Me.Text = "Upload Form"
    End Sub
End Class
