Option Explicit On

Imports System.Security.Permissions
Imports Microsoft.Win32.RegistryKey
Imports Microsoft.Win32.Registry
''' <summary>
''' Settings live under HKEY_CURRENT_USER.
''' </summary>
Module RegAccess
    Public Function GetKeyValue(ByVal KeyName As String, _
        ByVal SubKeyEntry As String) As String
        ' Opens a registry key and returns the value of a given sub key.
        ' If the KeyName or SubKeyEntry do not exist, a null string ("")
        ' will be returned.
        Dim RegKey As Microsoft.Win32.RegistryKey
        Dim strKeyVal As String

        Try
            ' CreateSubKey opens or creates the key, so even a read leaves the key in place.
            RegKey = CurrentUser.CreateSubKey(KeyName)
            ' A missing value yields the "" default.
            strKeyVal = RegKey.GetValue(SubKeyEntry, "").ToString()
        Catch ex As NullReferenceException
            strKeyVal = ""
        Finally
            RegKey.Close()   ' close the registry key
        End Try
        Return strKeyVal
    End Function

    Public Function SetKeyValue(ByVal KeyName As String, _
        ByVal SubKeyEntry As String, _
        ByVal SubKeyValue As String) As Boolean
        Dim RegKey As Microsoft.Win32.RegistryKey
        Try
            ' Returns False on any exception instead of throwing.
            RegKey = CurrentUser.CreateSubKey(KeyName)
            RegKey.SetValue(SubKeyEntry, SubKeyValue)
            SetKeyValue = True
        Catch
            SetKeyValue = False
        Finally
            RegKey.Close()
        End Try
    End Function
End Module
