' Plain property classes that Newtonsoft.Json maps to and from JSON: product download links,
' update notices, and a response carrying a status code and data.
Imports Newtonsoft.Json

Public Class DownloadProductLink
    Public Property Id As Integer

    Public Property ProductName As String

    Public Property ProductLink As String

    Public Property Type As String

    Public Property Version As String

    Public Property NotifyEMail As String
    ''' <summary>
    ''' When UpdateDetails is Nothing, Newtonsoft.Json leaves the property out of the serialized
    ''' JSON instead of writing null.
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
End Class
Public Class APIResp
    ''' <summary>
    ''' The square brackets do not change the property names, so Newtonsoft.Json binds JSON keys
    ''' Status_cd and Data to them.
    ''' </summary>
    Public Property [Status_cd] As String

    Public Property [Data] As String
End Class
