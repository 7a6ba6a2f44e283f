' Reads and writes string values under a named key in either the current-user or the local-machine
' registry hive. Each function opens the key with CreateSubKey, so a missing key is created even
' when only reading, and the Finally block closes it whatever the outcome. The getters return an
' empty string for a missing value, while the setters report success as a Boolean.
Imports Microsoft.Win32

Module RegistryAccess
    Public Function GetKeyValue(ByVal KeyName As String, ByVal SubKeyEntry As String) As String
        Dim RegKey As RegistryKey = Nothing
        Try
            RegKey = Registry.CurrentUser.CreateSubKey(KeyName)
            ' The "" default makes a missing entry yield an empty string. Only
            ' NullReferenceException is caught here, so other exceptions, such as denied access,
            ' reach the caller.
            GetKeyValue = RegKey.GetValue(SubKeyEntry, "").ToString
        Catch ex As NullReferenceException
            GetKeyValue = ""
        Finally
            If RegKey IsNot Nothing Then RegKey.Close()
        End Try
    End Function

    Public Function SetKeyValue(ByVal KeyName As String, ByVal SubKeyEntry As String, ByVal SubKeyValue As String) As Boolean
        Dim RegKey As RegistryKey = Nothing
        Try
            RegKey = Registry.CurrentUser.CreateSubKey(KeyName)
            RegKey.SetValue(SubKeyEntry, SubKeyValue)
            SetKeyValue = True
        Catch
            SetKeyValue = False
        Finally
            If RegKey IsNot Nothing Then RegKey.Close()
        End Try
    End Function

    Public Function GetKeyValueHKLU(ByVal KeyName As String, ByVal SubKeyEntry As String) As String
        Dim RegKey As RegistryKey = Nothing
        Try
            ' Same flow as GetKeyValue, but on the local-machine hive.
            RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(KeyName)
            GetKeyValueHKLU = RegKey.GetValue(SubKeyEntry, "").ToString
        Catch ex As NullReferenceException
            GetKeyValueHKLU = ""
        Finally
            If RegKey IsNot Nothing Then RegKey.Close()
        End Try
    End Function

    Public Function SetKeyValueHKLU(ByVal KeyName As String, ByVal SubKeyEntry As String, ByVal SubKeyValue As String) As Boolean
        Dim RegKey As RegistryKey = Nothing
        Try
            RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(KeyName)
            RegKey.SetValue(SubKeyEntry, SubKeyValue)
            SetKeyValueHKLU = True
        Catch
            SetKeyValueHKLU = False
        Finally
            If RegKey IsNot Nothing Then RegKey.Close()
        End Try
    End Function

End Module
