''' <summary>
''' Form class whose Load handler is empty, so loading runs no code.
''' </summary>
Public Class frm10IEInformation

    Private Sub frm10IEInformation_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
