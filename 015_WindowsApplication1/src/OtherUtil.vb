' Declares plain data classes for API payloads read and written as JSON: a downloadable product
' record, a set of update and notification messages, and a status code paired with data. They only
' hold values, with no behaviour of their own.
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports Newtonsoft.Json
Imports RestSharp
Imports BriteRex.API21
Imports WAProAPI.Controls

Public Class DownloadProductLink
    Public Property Id As Integer
    Public Property ProductName As String
    Public Property ProductLink As String
    Public Property Type As String
    Public Property Version As String
    Public Property NotifyEMail As String
    ''' <summary>
    ''' When serialising, a null UpdateDetails is left out of the JSON instead of being written as
    ''' null.
    ''' </summary>
    <JsonProperty(NullValueHandling:=NullValueHandling.Ignore)>
    Public Property UpdateDetails As String
End Class
Public Class UpdateDetsils
    Public Property CurrentSoftwareVersion As String
    Public Property ChangesInVersion As String
    Public Property NotificationLink As String
    Public Property NotificationMsg As String
    Public Property BlockLicense As String
    Public Property NewChangeLink As String
    Public Property DefaultMsg As String
    Public Property PopupMsg As String
    Public Property PopupLink As String
    Public Property ScrollingMsg As String
End Class

Public Class APIResp
    Public Property Status_cd As String
    Public Property Data As String
End Class
