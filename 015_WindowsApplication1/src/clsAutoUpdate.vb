Imports System.Net
Imports Newtonsoft
Imports Newtonsoft.Json
Imports System.IO
Imports System.Data.SqlClient
Imports TaxProUpdate

Public Class clsAutoUpdate
    Public Shared strDefaultLink As String
    Public Shared strDefaultLinkDescription As String
    Public Shared strDefaultMsg As String
    Public Shared strUpdateMsg As String
    Public Shared strUpdateLink As String
    Public Shared strNewChangeLink As String
    Public Shared strOnlineVersion As String
    Public Shared LastScrollingMsg As String = ""
    Public Shared strBlockLicense As String
    Public Shared Event ProgressChanged(value As Integer)
    Public Shared Event DownloadCompleted()
    Public Shared Function CheckUpdate() As Boolean
        Try
            'connection for get version
            Dim wc As WebClient = New WebClient()
            Dim API_end_point_Product_Version As String
            Dim response As StreamReader
            Dim APIRes As APIResp = Nothing
            Dim DownloadProductLinkData As DownloadProductLink = Nothing
            Dim UpdateDetailsdata As UpdateDetsils = Nothing
            BriteRexMain.blnUpdateSW = True

            API_end_point_Product_Version = "https://crm.example/api/productversion?productname=BriteRex&type=AutoUpdate"

            response = New StreamReader(wc.OpenRead(API_end_point_Product_Version))
            Dim result As String = response.ReadToEnd()
            APIRes = JsonConvert.DeserializeObject(Of APIResp)(result)

            'get data from res
            If APIRes.Status_cd = "1" Then
                DownloadProductLinkData = JsonConvert.DeserializeObject(Of DownloadProductLink)(APIRes.Data)

                strOnlineVersion = DownloadProductLinkData.Version
                strUpdateLink = DownloadProductLinkData.ProductLink
                If Not String.IsNullOrEmpty(DownloadProductLinkData.UpdateDetails) Then
                    UpdateDetailsdata = JsonConvert.DeserializeObject(Of UpdateDetsils)(DownloadProductLinkData.UpdateDetails)
                    'inisition balloom notification
                    If BriteRexMain.strSWversion <> strOnlineVersion Or BriteRexMain.blnUpdateSWManualy = True Then
                        Dim mynotifyicon As New NotifyIcon()
                        mynotifyicon.Icon = System.Drawing.SystemIcons.Application
                        mynotifyicon.BalloonTipTitle = "TaxPro Auto Update"
                        mynotifyicon.BalloonTipText = "Update available." + ControlChars.NewLine +
                            "Trying to Download and Install new Version TaxPro IT " + strOnlineVersion + " in background."
                        mynotifyicon.BalloonTipIcon = ToolTipIcon.Info
                        mynotifyicon.Visible = True
                        mynotifyicon.ShowBalloonTip(30)

                        Dim STT As Boolean = TaxProUpdate.Updater.Update(strUpdateLink)

                    End If

                    If Not String.IsNullOrEmpty(UpdateDetailsdata.ChangesInVersion) Then
                        strUpdateMsg = UpdateDetailsdata.ChangesInVersion
                    End If

                    If Not String.IsNullOrEmpty(UpdateDetailsdata.NewChangeLink) Then
                        strNewChangeLink = UpdateDetailsdata.NewChangeLink
                    End If

                    If Not String.IsNullOrEmpty(UpdateDetailsdata.DefaultMsg) Then
                        strDefaultMsg = UpdateDetailsdata.DefaultMsg
                    End If

                    frmUpdateMessage.PictureBox1.Visible = False
                    If Not String.IsNullOrEmpty(UpdateDetailsdata.NotificationLink) Then
                        frmUpdateMessage.PictureBox1.Visible = True

                        Try
                            'download image from url
                            Dim uri As New Uri(UpdateDetailsdata.NotificationLink)
                            Dim ext = Path.GetExtension(uri.LocalPath)
                            If String.IsNullOrWhiteSpace(ext) Then
                                ext = ".png"
                            End If
                            Dim fileName = Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ext)

                            Using client As WebClient = New WebClient()
                                client.DownloadFile(UpdateDetailsdata.NotificationLink, fileName)
                            End Using

                            strDefaultLink = fileName
                        Catch
                            strDefaultLink = ""
                        End Try

                    End If

                    If Not String.IsNullOrEmpty(UpdateDetailsdata.NotificationMsg) Then
                        strDefaultLinkDescription = UpdateDetailsdata.NotificationMsg
                    End If

                    If Not String.IsNullOrEmpty(UpdateDetailsdata.PopupMsg) Then
                        BriteRexMain.PopupMsg = UpdateDetailsdata.PopupMsg
                    End If

                    If Not String.IsNullOrEmpty(UpdateDetailsdata.PopupLink) Then
                        BriteRexMain.PopupLink = UpdateDetailsdata.PopupLink
                    End If

                    If Not String.IsNullOrEmpty(UpdateDetailsdata.ScrollingMsg) Then
                        BriteRexMain.ScrollingMsg = UpdateDetailsdata.ScrollingMsg
                    End If

                    If strUpdateMsg <> "" Or strDefaultMsg <> "" Then
                        strDefaultMsg = strUpdateMsg + ControlChars.NewLine + strDefaultMsg
                    End If
                    If strDefaultMsg = " " Then
                        strDefaultMsg = ""
                    End If
                Else
                End If
            Else
            End If
        Catch ex As Exception

            If Err.Description = "The remote name could not be resolved: 'crm.example'" Or Err.Description = "Unable to connect to the remote server" Then

            Else
                MsgBox(Err.Description)
            End If
        End Try
    End Function
End Class
