' Asks the update server for the product's latest version, starts a background install when the
' running version differs, and stores the server's notification and change texts in shared fields
' for the rest of the program to read. The response is JSON whose Data property is itself a JSON
' string, so it is deserialized twice, and UpdateDetails a third time. A field is overwritten only
' by a non-empty value, so earlier contents survive a call that returns blanks.
Imports System.IO
Public Class clsAutoUpdate
    Public Shared strDefaultLink As String
    Public Shared strDefaultLinkDescription As String
    Public Shared strDefaultMsg As String
    Public Shared strUpdateMsg As String
    Public Shared strUpdateLink As String
    Public Shared strNewChangeLink As String
    Public Shared strOnlineVersion As String
    Public Shared strBlockLicense As String
    Public Shared Function CheckUpdate() As Boolean
        Try
            Dim ResponseString As String
            Dim client As New Net.WebClient
            Dim resp As StreamReader
            Dim BEResp As APIResp = Nothing
            Dim BEDownloadProductLink As DownloadProductLink = Nothing
            Dim BEUpdateDetsils As UpdateDetsils = Nothing
            ' The flag is set before any network call, so it stays set even when the request
            ' fails.
            BriteRexMain.blnUpdateSW = True
            Dim strURL As String = "https://crm.update-server.example/api/productversion?productname=BriteRex&type=AutoUpdate"
            resp = New StreamReader(client.OpenRead(strURL))
            ResponseString = resp.ReadToEnd
            BEResp = Newtonsoft.Json.JsonConvert.DeserializeObject(Of APIResp)(ResponseString)
            ' Only a status code of "1" is processed; any other status leaves every shared field
            ' untouched.
            If BEResp.Status_cd = "1" Then
                BEDownloadProductLink = Newtonsoft.Json.JsonConvert.DeserializeObject(Of DownloadProductLink)(BEResp.Data)
                strOnlineVersion = BEDownloadProductLink.Version
                strUpdateLink = BEDownloadProductLink.ProductLink

                If Not String.IsNullOrEmpty(BEDownloadProductLink.UpdateDetails) Then
                    BEUpdateDetsils = Newtonsoft.Json.JsonConvert.DeserializeObject(Of UpdateDetsils)(BEDownloadProductLink.UpdateDetails)
                    ' This is a plain string inequality, so any difference triggers the update,
                    ' including an online version that is older.
                    If BriteRexMain.strSWversion <> strOnlineVersion Then
                        Dim IsUpdated As Boolean
                        Dim notifyOnUpdate As New NotifyIcon()
                        notifyOnUpdate.Icon = SystemIcons.Application
                        notifyOnUpdate.BalloonTipTitle = "TaxPro Auto Update"
                        notifyOnUpdate.BalloonTipText = "Update available." & vbNewLine & "Trying to Download and Install new Version TaxPro IT " & strOnlineVersion & " in background."
                        notifyOnUpdate.BalloonTipIcon = ToolTipIcon.Info
                        notifyOnUpdate.Visible = True
                        notifyOnUpdate.ShowBalloonTip(30)
                        IsUpdated = TaxProUpdate.Updater.Update(strUpdateLink)
                    End If
                    ' These copies run whether or not an update was started above.
                    If Not String.IsNullOrEmpty(BEUpdateDetsils.ChangesInVersion) Then
                        strUpdateMsg = BEUpdateDetsils.ChangesInVersion
                    End If
                    If Not String.IsNullOrEmpty(BEUpdateDetsils.NewChangeLink) Then
                        strNewChangeLink = BEUpdateDetsils.NewChangeLink
                    End If
                    If Not String.IsNullOrEmpty(BEUpdateDetsils.DefaultMsg) Then
                        strDefaultMsg = BEUpdateDetsils.DefaultMsg
                    End If
                    If Not String.IsNullOrEmpty(BEUpdateDetsils.NotificationLink) Then
                        strDefaultLink = BEUpdateDetsils.NotificationLink
                    End If
                    If Not String.IsNullOrEmpty(BEUpdateDetsils.NotificationMsg) Then
                        strDefaultLinkDescription = BEUpdateDetsils.NotificationMsg
                    End If

                    ' When either text is present, the update notes are put in front, e.g. "Fixes"
                    ' and "Welcome" become "Fixes", a newline, then "Welcome".
                    If Not strUpdateMsg = "" Or Not strDefaultMsg = "" Then
                        strDefaultMsg = strUpdateMsg + vbNewLine + strDefaultMsg
                    End If

                    ' A message that is a single space is treated as no message.
                    If strDefaultMsg = " " Then
                        strDefaultMsg = ""
                    End If
                End If

            End If
        Catch ex As Exception
            ' Name-resolution and connection failures are ignored silently, so a machine without
            ' network access sees no message; any other error is shown in a message box.
            If Err.Description = "The remote name could not be resolved: 'crm.update-server.example'" Or Err.Description = "Unable to connect to the remote server" Then
            Else
                MsgBox(Err.Description)
            End If
        End Try
    End Function
End Class
