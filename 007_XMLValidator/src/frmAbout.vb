''' <summary>
''' About dialog that fills its title, version and description from the application's product name
''' and assembly version when it loads, and offers a web link. A shared, lazily created instance is
''' handed out through DefInstance, and closing via OK or Escape disposes the form.
''' </summary>
Public Class frmAbout

    Private Shared m_FormDefInstance As frmAbout
    Private Shared m_InitializingDefInstance As Boolean

    Public Shared Property DefInstance() As frmAbout
        Get
            ' A disposed form can't be shown again, so a fresh one replaces it. This also covers
            ' the disposal done by the OK handler.
            If m_FormDefInstance Is Nothing OrElse m_FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_FormDefInstance = New frmAbout()
                m_InitializingDefInstance = False
            End If
            Return m_FormDefInstance
        End Get
        Set(ByVal Value As frmAbout)
            ' Replaces the cached form without disposing the old one.
            m_FormDefInstance = Value
        End Set
    End Property

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & Application.ProductName
        labVersion.Text = "Version " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major.ToString() & "." & Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor.ToString() & "." & Reflection.Assembly.GetExecutingAssembly().GetName().Version.Revision.ToString()
        labTitle.Text = Application.ProductName
        labDescription.Text = "  " & Application.ProductName & " is Freeware developed and distributed by" & vbCrLf & "  Northwind Tax Software Inc." & vbCrLf & "  'Northwind House', 12 Example Street," & vbCrLf & "  Sample Town - 000000" & vbCrLf & "  Ph: (000) 5550100, 5550101" & vbCrLf & "  sales@taxsoftco.example    www.taxsoftco.example" & vbCrLf & "  All rights are reserved."
        ' Makes 21 characters starting at offset 6 of the label text clickable, with the URL
        ' stored as that link's data.
        lnklabPeldeDorWeb.Links.Add(6, 21, "http://www.taxsoftco.example")
    End Sub

    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape reuses the OK handler, so both paths close and dispose the form the same way.
            butOk_Click(sender, New System.EventArgs)
        End If
    End Sub

    Private Sub lnklabPeldeDorWeb_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklabPeldeDorWeb.LinkClicked
        ' Starts whatever LinkData holds, here the URL registered in the Load handler.
        Process.Start(e.Link.LinkData)
    End Sub
End Class
