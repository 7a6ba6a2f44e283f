' Checks whether a named Windows service can be read, sets the shared IsWhatsAppEnabled flag when
' it can, and offers to run the installer when the flag is still False. OpenWhatsapp only shows
' the messaging form and brings it to the front.
Imports System.ServiceProcess
Public Class clsWhatsApp
    Sub CheckWAProServiceInstalled()
        Try
            Dim controller As New ServiceController("WAPro-API")

            If Not controller Is Nothing Then
                ' New never yields Nothing, so the guard always passes. Reading Status throws when
                ' the service does not exist, so the flag is set only after a successful read.
                Dim serviceStatus As ServiceControllerStatus = controller.Status
                IsWhatsAppEnabled = True

            End If
        Catch ex As Exception
            Dim strProcName As String
            strProcName = "clsWhatsApp - CheckWAProServiceInstalled"
            ' A missing service is logged and reported as an error before the install prompt
            ' appears.
            LogError(strProcName)
            ReportErrors()
        End Try

        ' This code only ever sets the flag to True, so once an earlier call sets it, the prompt
        ' no longer appears.
        If IsWhatsAppEnabled = False Then
            Dim ds = ShowDialogMSG("WAPro-API not install on your machine." & vbCrLf & "WAPro-API is chargeable service used for sending WhatsApp Personal Message from TaxPro IT" & vbCrLf & "Do you want to Install WAPro-API Service on your computer?")
            If ds = DialogResult.Yes Then
                ' The installer runs only on Yes, and the flag is not checked again afterwards.
                Process.Start("WAProApiInstaller.exe")
            Else

            End If
        Else

        End If
    End Sub
    Sub OpenWhatsapp()
        frmWhatsApp.Show()
        frmWhatsApp.BringToFront()
    End Sub

End Class
