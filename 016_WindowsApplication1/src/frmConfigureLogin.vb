' Declares plain classes with public fields: one carries user, product, machine and location
' details for a registration request, and two hold response success flags with a message.
Imports Newtonsoft.Json
Imports RestSharp
Imports MySql.Data.MySqlClient
Imports System.Net.NetworkInformation
Imports PrideTor

''' <summary>
''' Three separate flags let a caller distinguish whether the user exists from whether the OTP was
''' sent.
''' </summary>
Public Class TxnOTPResp
    Public IsSuccess As Boolean
    Public IsUserExist As Boolean
    Public IsOTPSend As Boolean
    Public ResponseMsg As String
End Class
Public Class RegisterProduct
    Public UserID As String
    Public Password As String
    Public MobileNo As String
    Public ProductCode As String
    Public OTP As String
    Public SiteKey As String
    Public MachineName As String
    Public ClientName As String
    Public City As String
    Public StateName As String
End Class
Public Class RegisterProductResp
    Public IsSuccess As Boolean
    Public ResponseMsg As String
End Class
