' Asks a registration web service whether the free period has ended for a given mobile number and
' e-mail address. FreeRegDateExperied builds a GET query from these, the site key, the machine
' name and the assessee count from NoOfAssessee. It reads the JSON reply as a dictionary and saves
' the first-registration date, encrypted, in the application settings. It returns True when the
' reply reports more than 300 days. The nested classes list the reply's fields, but the method
' reads the reply through the dictionary instead.
Imports System
Imports RestSharp
Imports System.Collections.Generic
Public Class clsFreeRegDate
    Public Class Rootobject

        Public Property IsSuccess As Boolean
        Public Property ErrorMsg As Object
        Public Property RegisteredMobileNo As String
        Public Property RegisteredEmailID As String
        Public Property ProductName As String
        Public Property SiteKey As String
        Public Property PCName As String
        Public Property FirstRegistrationDate As Date
        Public Property NoOfDaysAsOnCurrentDate As Integer
    End Class
    ''' <summary>
    ''' Returns False unless the reply's day count is over 300: 301 gives True and shows the expiry
    ''' message, while 300 gives False.
    ''' </summary>
    Public Function FreeRegDateExperied(ByVal strMob As String, ByVal streMail As String) As Boolean
        FreeRegDateExperied = False
        ' The e-mail address, site key and machine name are URL-encoded; the mobile number is
        ' added as passed.
        Dim strURL = "https://products.example/api/ProductRegistration?ProductCode=TPITGL&RegisteredEmailID=" & System.Web.HttpUtility.UrlEncode(streMail) & "&RegisteredMobileNo=" & strMob & "&SiteKey=" & System.Web.HttpUtility.UrlEncode(PrideTor.LicenseKey.GetServerBoundSiteKey()) & "&PCName=" & System.Web.HttpUtility.UrlEncode(System.Environment.MachineName) & "&NoOfAssessee=" & NoOfAssessee().ToString
        Dim Client As New RestClient
        Dim Request As New RestRequest
        Dim Response As New RestResponse

        Client.BaseUrl = New Uri(strURL)
        Request.Method = Method.GET

        Response = Client.Execute(Request)
        Dim jsonData = Response.Content
        Dim v = Newtonsoft.Json.JsonConvert.DeserializeObject(jsonData)

        ' The result of the first parse is the input to this second parse into a dictionary of
        ' field values.
        Dim ObjFirstRegistrationDate = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Dictionary(Of String, Object))(v)
        Dim dtFirstRegDate As String = ""
        If IsDate(ObjFirstRegistrationDate("FirstRegistrationDate").ToString) Then
            ' Saved with day and month first as two digits each and a four-digit year, then
            ' encrypted. If the field is not a date, dtFirstRegDate stays empty, and the expiry
            ' message shows no date.
            dtFirstRegDate = Format(CDate(ObjFirstRegistrationDate("FirstRegistrationDate").ToString), "dd/MM/yyyy")
            BriteRexMain.AddUpdateApplicationSetting("RegisteredDate", BriteRexMain.EncryptString(dtFirstRegDate))
        End If
        ' Val turns non-numeric text into 0, which never counts as expired.
        If Val(ObjFirstRegistrationDate("NoOfDaysAsOnCurrentDate").ToString) > 300 Then
            FreeRegDateExperied = True
            BriteRexMain.ShowErrorMessage("Software free version activated from " & dtFirstRegDate & ". Now it expired, please contact to TaxPro Support 0000-0000000")
        End If

    End Function
    Private Function NoOfAssessee() As Long
        NoOfAssessee = 0
        ' Any failure leaves the count at 0. The query runs only when the shared connection is
        ' open, so a closed connection also sends 0.
        On Error Resume Next
        BriteRexMain.StrSql = "select count(AssesseeNo) from AssesseeInfo"
        If BriteRexMain.cnTPIT.State = ConnectionState.Open Then
            NoOfAssessee = Connect.GetSqlvalue(BriteRexMain.StrSql, Nothing)
        End If
    End Function
    Public Class ProductRegistrationDetails
        Public Property Property1() As List(Of Class1)
        Public Class Class1
            Public Property IsSuccess() As Boolean
            Public Property ErrorMsg() As String
            Public Property RegisteredMobileNo() As String
            Public Property RegisteredEmailID() As String
            Public Property ProductName() As String
            Public Property SiteKey() As String
            Public Property PCName() As String
            Public Property FirstRegistrationDate() As Date
            Public Property NoOfDaysAsOnCurrentDate() As Long
        End Class

    End Class
End Class
