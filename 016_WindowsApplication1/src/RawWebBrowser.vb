' Hosts the ActiveX control named by its class id through AxHost, raises Initialized once its
' interfaces attach, and hands the raw control object out through ActiveXInstance.
Imports System.Windows.Forms.AxHost
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Interop.Word



Friend Class RawWebBrowser
    Inherits AxHost
    Public Sub New()
        MyBase.New("8856f961-340a-11d0-a96b-00c04fd705a2")
    End Sub

    Public Shadows Event Initialized(ByVal sender As Object, ByVal e As EventArgs)

    Protected Overrides Sub AttachInterfaces()
        ' AxHost calls this after creating the control, so handlers can use ActiveXInstance from
        ' here on.
        RaiseEvent Initialized(Me, New EventArgs)
    End Sub


    Public ReadOnly Property ActiveXInstance() As Object
        Get
            Return Me.GetOcx()
        End Get

    End Property
End Class
