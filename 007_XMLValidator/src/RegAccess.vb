Imports Microsoft.Win32
''' <summary>
''' Settings live under HKEY_LOCAL_MACHINE, so they are shared by every user of the machine.
''' </summary>
Module RegAccess

#Region " GetKeyValue "

    '***************************************************************************
    '==  Name : GetKeyValue()
    '==  Desc : Retrieves information from the registry
    '==  Parm : (I) Key Name
    '==       : (I) SubKey Entry
    '==       : (O) String - The stored value, or an empty string
    '***************************************************************************
    Public Function GetKeyValue(ByVal KeyName As String, ByVal SubKeyEntry As String) As String

        Dim rkRegistryKey As RegistryKey
        Try
            ' CreateSubKey creates the key if it does not exist, so even a first read leaves an
            ' empty key behind.
            rkRegistryKey = Registry.LocalMachine.CreateSubKey(KeyName)
            ' The "" default gives an empty string when the entry is absent.
            GetKeyValue = rkRegistryKey.GetValue(SubKeyEntry, "").ToString()
        Catch ex As NullReferenceException
            GetKeyValue = ""
        Finally
            rkRegistryKey.Close()
        End Try

    End Function

#End Region

#Region " SetKeyValue "

    '***************************************************************************
    '==  Name : SetKeyValue()
    '==  Desc : Saves information to the registry
    '==  Parm : (I) Key Name
    '==       : (I) SubKey Entry
    '==       : (I) SubKey Value
    '==       : (O) Boolean - Indicates Success or Failure
    '***************************************************************************
    Public Function SetKeyValue(ByVal KeyName As String, _
                                ByVal SubKeyEntry As String, _
                                ByVal SubKeyValue As String) As Boolean

        Dim rkRegistryKey As RegistryKey
        Try
            rkRegistryKey = Registry.LocalMachine.CreateSubKey(KeyName)
            ' A String value is stored as a REG_SZ entry.
            rkRegistryKey.SetValue(SubKeyEntry, SubKeyValue)
            SetKeyValue = True
        Catch
            SetKeyValue = False
        Finally
            ' The variable stays Nothing if CreateSubKey throws.
            If rkRegistryKey IsNot Nothing Then
                rkRegistryKey.Close()
            End If
        End Try

    End Function

#End Region

End Module
