' Checks whether the messaging API Windows service exists, offers to run its installer when it
' does not, and shows the shared messaging form.
Imports System.ServiceProcess
Imports WAProAPI.Controls
Public Class clsWhatsApp
    Public Sub CheckWAProServiceInstalled()
        Try
            Dim objsc As New ServiceController("WAPro-API")
            If Not objsc Is Nothing Then
                ' Reading Status throws when no service has that name, so IsWhatsAppEnabled is set
                ' only for an installed service. The caught exception is logged and reported
                ' before the install prompt.
                Dim serviceStatus As ServiceControllerStatus = objsc.Status
                IsWhatsAppEnabled = True
            End If

        Catch ex As Exception
            ClsError.LogError("clsWhatsApp - CheckWAProServiceInstalled")
            ClsError.ReportErrors()
        End Try
        If Not IsWhatsAppEnabled Then
            If ShowDialogMSG("WAPro-API not install on your machine." & vbCrLf & "WAPro-API is chargeable service used for sending WhatsApp Personal Message from TaxPro IT" & vbCrLf & "Do you want to Install WAPro-API Service on your computer?") = DialogResult.Yes Then
                Process.Start("WAProApiInstaller.exe")
            End If
        End If
    End Sub
    Public Sub OpenWhatsapp()
        ' BringToFront raises the form if it was already open behind other windows.
        frmWhatsApp.Show()
        frmWhatsApp.BringToFront()

    End Sub


End Class
