' Works out which license applies to this computer and stores the result in shared license
' variables: user, password, site key, product, year, location, the blocked and multiuser flags,
' and the license type. CheckLicenseFromDB gets a site key for this machine, reads the
' RegistrationDetails rows and picks one according to cloud, local-server or client mode. It
' decrypts the row's license key into LicenseDetailsV2 and compares the license year with the
' product year. An older license sends control to CheckOnlineLicense, which asks RegistrationApi
' and then updates or inserts a RegistrationDetails row. When no usable row exists,
' CheckOldLicense must run first, because it fills LicenseTPCRN and LicenseLocation for the TPCRN
' lookup that follows.
Imports System.Net
Imports PrideTor

Public Class clsLicenseDtls
    ''' <summary>
    ''' Site key for this computer. It is read from the application settings under the computer
    ''' name, or fetched once and saved there. If both steps fail it stays empty, and the later
    ''' SiteKey filters then match only rows whose key is also empty.
    ''' </summary>
    Dim strThisMachineSiteKey As String = ""
    ''' <summary>
    ''' Four-character product year. It is compared as a string with the first four characters of
    ''' LicenseAY to decide between licensed, online refresh and demo.
    ''' </summary>
    Dim strProductAY As String

    Sub New()
        ' Takes the first four characters of the first entry in the assessee form's year combo, so
        ' an entry such as "2024-25" gives "2024". The combo must already hold at least one item
        ' when this class is created, otherwise Items(0) throws.
        strProductAY = Left(frmAssesseeIndex.cboAY.Items(0).ToString, 4)
    End Sub

    ''' <summary>
    ''' Escapes text for use inside a single-quoted SQL literal. Each quote is doubled, so "a'b"
    ''' becomes "a''b". On MySQL each backslash is also doubled first, because MySQL treats the
    ''' backslash as an escape character inside string literals, so "C:\x" becomes "C:\\x".
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If blnIsMySql = True Then
            value = Replace(value, "\", "\\")
        End If
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' ServerMachineName is the database host. When it is empty or equal to this machine the local
    ''' branch runs, otherwise the client branches run. The method returns nothing and only sets
    ''' shared variables. Any exception is logged and reported, not rethrown, so values assigned
    ''' before the failure stay in place.
    ''' </summary>
    Public Sub CheckLicenseFromDB(ByVal ServerMachineName As String)
        Try
            'find site specified
            If dsApplicationSetting.Tables(0).Select("KeyName ='" & SystemInformation.ComputerName & "'").Length > 0 Then
                strThisMachineSiteKey = dsApplicationSetting.Tables(0).Select("KeyName ='" & SystemInformation.ComputerName & "'")(0)("KeyValue")
            End If

            ' With no stored key, a server-bound key is requested and saved under the computer
            ' name so that the next run finds it in settings. Any failure here is swallowed and
            ' the key stays empty.
            If strThisMachineSiteKey = "" Then
                Try
                    strThisMachineSiteKey = LicenseKey.GetServerBoundSiteKey
                    AddUpdateApplicationSetting(SystemInformation.ComputerName, strThisMachineSiteKey)
                Catch ex As Exception

                End Try
            End If

            'for cloud server machine name empty
            Dim IsCloudServer As Boolean = False
            ' The ServerType option set to "CloudServer" selects the cloud branch. That branch
            ' uses the first registration row whatever machine names it carries.
            If dtOption.Select("KeyName ='ServerType'").Length > 0 Then
                If dtOption.Select("KeyName = 'ServerType'")(0)("KeyValue").ToString() = "CloudServer" Then
                    IsCloudServer = True
                End If
            End If

            ' The comparison ignores case. blnClient is only ever set to True here and never
            ' cleared in this method, so a True value left from earlier stays.
            If UCase(ServerMachineName) <> UCase(SystemInformation.ComputerName) Then
                blnClient = True
            End If

            StrSql = "Select * from RegistrationDetails"
            ' Every registration row is loaded. The branches below decide which row applies by
            ' filtering this table in memory.
            Dim dt As DataTable = GetTable(StrSql)
            If dt.Rows.Count > 0 Then
                ' A first row with one of the listed user IDs short-circuits everything: the
                ' stored fields are copied, the year is fixed, e-filing is granted and the method
                ' exits without any decryption or online check.
                If dt.Rows(0)("UserID").ToString() = "licensee.one@mail.example" Then
                    LicenseUserId = dt.Rows(0)("UserID").ToString()
                    LicenseSiteKey = dt.Rows(0)("SiteKey").ToString()
                    LicenseTPCRN = dt.Rows(0)("TPCRN").ToString()
                    LicensePWD = dt.Rows(0)("Password").ToString()
                    LicenseFY = "2023-2024"
                    LicenseAY = "2023"

                    LicenseType = License_Type.LIC_W_EFILING
                    Exit Sub
                ElseIf dt.Rows(0)("UserID").ToString() = "licensee.two@mail.example" Or dt.Rows(0)("UserID").ToString() = "licensee.three@mail.example" Or dt.Rows(0)("UserID").ToString() = "licensee.four@mail.example" Then

                    LicenseUserId = dt.Rows(0)("UserID").ToString()
                    LicenseSiteKey = dt.Rows(0)("SiteKey").ToString()
                    LicenseTPCRN = dt.Rows(0)("TPCRN").ToString()
                    LicensePWD = dt.Rows(0)("Password").ToString()
                    LicenseFY = "2023-2024"
                    LicenseAY = "2023"
                    LicenseType = License_Type.LIC_W_EFILING
                    Exit Sub
                ElseIf dt.Rows(0)("password").ToString() = "" Then
                    dt.Clear()
                End If
            End If

            If dt.Rows.Count > 0 Then

                Dim dr As DataRow
                ' Cloud mode always uses the first row, and its own SiteKey column decrypts the
                ' license key.
                If IsCloudServer = True Then
                    dr = dt.Rows(0)
                    Dim LicUserID = dr("UserID").ToString()
                    Dim LicensePassword = dr("Password").ToString()
                    If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) = True Then
                        ' The stored license key loses its first three characters, the rest is
                        ' AES-decrypted from base64 with the site key into UTF-8 JSON, and that
                        ' JSON is deserialized into LicenseDetailsV2.
                        Dim objTmpLicDetails As LicenseDetailsV2 = Newtonsoft.Json.JsonConvert.DeserializeObject(Of LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString().Substring(3), dr("SiteKey").ToString()))
                        LicenseProductName = objTmpLicDetails.PN
                        ' Only a Ver longer than five characters updates the year, for example
                        ' "2024-2025" gives LicenseAY "2024". LicenseFY always keeps the full Ver
                        ' string, and a shorter Ver leaves LicenseAY as it was.
                        If objTmpLicDetails.Ver.Length > 5 Then LicenseAY = objTmpLicDetails.Ver.Substring(0, 4)
                        LicenseFY = objTmpLicDetails.Ver
                        LicenseLocation = objTmpLicDetails.LO
                        If objTmpLicDetails.IsLicenseBlocked = True Then
                            IsLicenseBlocked = True
                        Else
                            IsLicenseBlocked = False
                        End If

                        If objTmpLicDetails.IsMultiuser = True Then
                            IsLicenseMultiuser = True
                        Else
                            IsLicenseMultiuser = False
                        End If

                        ' This is an ordinal string comparison, which orders four-digit years
                        ' correctly. For a product year of "2024", "2024" or "2025" counts as
                        ' current, while "2023" goes to the online refresh. If LicenseAY is
                        ' shorter than four characters, Substring throws and the outer handler
                        ' catches it.
                        If LicenseAY.Substring(0, 4) >= strProductAY And IsLicenseBlocked = False Then
                            If LicenseProductName = "TaxPro IT Platinum" Then
                                LicenseType = License_Type.LIC_W_EFILING
                            Else
                                LicenseType = License_Type.LIC_W_EFILING_GL
                            End If
                        ElseIf LicenseAY.Substring(0, 4) < strProductAY And IsLicenseBlocked = False Then
                            If Not String.IsNullOrEmpty(LicenseFY) Then
                                ' LicensePWD is still Nothing only if nothing earlier in the
                                ' session set it, so the password from the row is used instead.
                                If LicensePWD Is Nothing Then
                                    LicensePWD = LicensePassword
                                End If
                                CheckOnlineLicense(LicUserID, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, Environment.MachineName, True, IsCloudServer)
                            End If
                        Else
                            LicenseType = License_Type.DEMO_ACTIVE
                        End If
                        LicenseSiteKeyComputerName = Environment.MachineName
                        ' This online check runs in every case after the year decision, so its
                        ' result can replace the type set just above. Because IsCloudServer is
                        ' passed, CheckOnlineLicense swaps the site key for a hash of the user ID.
                        CheckOnlineLicense(LicUserID, LicensePassword, strThisMachineSiteKey, objTmpLicDetails.LO, ServerMachineName, Environment.MachineName, True, IsCloudServer)
                    End If
                Else
                    ' Local mode covers the case where this computer hosts the database, or where
                    ' no server name is given.
                    If String.IsNullOrEmpty(ServerMachineName) Or ServerMachineName.Trim().ToUpper() = Environment.MachineName Then

                        'find local machine license
                        If dt.Select("SiteKey='" & strThisMachineSiteKey & "'").Length > 0 Then

                            'License Machine and Site Key Machine is same
                            dr = dt.Select("SiteKey='" & strThisMachineSiteKey & "'")(0)
                            LicenseUserId = dr("UserID").ToString()
                            LicenseSiteKey = dr("SiteKey").ToString()
                            LicenseTPCRN = dr("TPCRN").ToString()
                            LicensePWD = dr("Password").ToString()

                            If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) = True Then
                                Dim objTmpLicDetails As LicenseDetailsV2 = Newtonsoft.Json.JsonConvert.DeserializeObject(Of LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString().Substring(3), strThisMachineSiteKey))
                                ' A JSON "null" payload deserializes to Nothing, and that case
                                ' ends as an active demo.
                                If IsNothing(objTmpLicDetails) Then
                                    LicenseType = License_Type.DEMO_ACTIVE
                                    Exit Sub
                                End If
                                LicenseProductName = objTmpLicDetails.PN
                                ' The type is set provisionally here, then decided again below
                                ' once the blocked flag and the year are known.
                                If LicenseProductName = "TaxPro IT Platinum" Then
                                    LicenseType = License_Type.LIC_W_EFILING
                                Else
                                    LicenseType = License_Type.LIC_W_EFILING_GL
                                End If
                                If objTmpLicDetails.Ver.Length > 5 Then LicenseAY = objTmpLicDetails.Ver.Substring(0, 4)
                                LicenseFY = objTmpLicDetails.Ver
                                LicenseLocation = objTmpLicDetails.LO

                                If objTmpLicDetails.IsLicenseBlocked = True Then
                                    IsLicenseBlocked = True
                                Else
                                    IsLicenseBlocked = False
                                End If

                                If objTmpLicDetails.IsMultiuser = True Then
                                    IsLicenseMultiuser = True
                                Else
                                    IsLicenseMultiuser = False
                                End If

                                If LicenseAY.Substring(0, 4) >= strProductAY And IsLicenseBlocked = False Then
                                    If LicenseProductName = "TaxPro IT Platinum" Then
                                        LicenseType = License_Type.LIC_W_EFILING
                                    Else
                                        LicenseType = License_Type.LIC_W_EFILING_GL
                                    End If

                                    ' An online recheck of a current license happens at most once
                                    ' a day. The date of the last check is stored under the
                                    ' computer name followed by "Checked", and the internet must
                                    ' also be reachable.
                                    If Not String.IsNullOrEmpty(LicenseAY) Then
                                        Dim bln = True
                                        If dsApplicationSetting.Tables(0).Select("KeyName ='" & SystemInformation.ComputerName & "Checked'").Length > 0 Then
                                            ' Reads the saved date of the last online check. A
                                            ' value that is not a date leaves bln True, so the
                                            ' check runs.
                                            Dim LastDate As String = dsApplicationSetting.Tables(0).Select("KeyName ='" & SystemInformation.ComputerName & "'+'Checked'")(0)("KeyValue")
                                            If IsDate(LastDate) Then
                                                ' Today's date is formatted the same way it is
                                                ' saved, then both sides are parsed and compared. If
                                                ' they are equal, the check already ran today and is
                                                ' skipped.
                                                If CDate(LastDate) = CDate(Format(Date.Now.Date, "dd/MM/yyyy")) Then
                                                    bln = False
                                                Else
                                                    bln = True
                                                End If
                                            End If
                                        End If

                                        If CheckForInternetConnection() = True And bln = True Then
                                            CheckOnlineLicense(LicenseUserId, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, ServerMachineName, True, IsCloudServer)
                                            ' The date is recorded only after an attempted online
                                            ' check, so an offline day does not count as checked.
                                            AddUpdateApplicationSetting(SystemInformation.ComputerName & "Checked", Format(Date.Now.Date, "dd/MM/yyyy"))
                                        End If

                                    End If
                                ElseIf LicenseAY.Substring(0, 4) < strProductAY And IsLicenseBlocked = False Then
                                    If Not String.IsNullOrEmpty(LicenseAY) Then
                                        ' An older license is refreshed online when possible.
                                        ' Offline, the licensed type is kept so the program stays
                                        ' usable without a connection.
                                        If CheckForInternetConnection() = True Then
                                            CheckOnlineLicense(LicenseUserId, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, ServerMachineName, True, IsCloudServer)
                                        Else
                                            If LicenseProductName = "TaxPro IT Platinum" Then
                                                LicenseType = License_Type.LIC_W_EFILING
                                            Else
                                                LicenseType = License_Type.LIC_W_EFILING_GL
                                            End If

                                        End If
                                    End If
                                Else
                                    ' The two year tests above cover every pair of strings, so
                                    ' this branch is reached only for a blocked license, which
                                    ' then becomes an expired demo.
                                    If IsLicenseBlocked = True Then
                                        LicenseType = License_Type.DEMO_EXPIRED
                                    Else
                                        LicenseType = License_Type.DEMO_ACTIVE
                                    End If
                                End If
                                ' For a local license the server name is recorded as the machine
                                ' holding the site key.
                                LicenseSiteKeyComputerName = ServerMachineName
                            End If
                        End If

                    ElseIf blnClient = True Then

                        ' Client mode first looks for a license registered on the server itself,
                        ' where both the license machine and the site key machine are the server.
                        If dt.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKeyComputerName='" & ServerMachineName & "'").Length > 0 Then
                            dr = dt.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKeyComputerName='" & ServerMachineName & "'")(0)
                            ' A server license is shared with the client only when its IsMultiuser
                            ' column is "1". The server's own site key then decrypts it.
                            If dr("IsMultiuser").ToString() = "1" Then
                                LicenseUserId = dr("UserID").ToString()
                                LicenseSiteKey = dr("SiteKey").ToString()
                                LicenseTPCRN = dr("TPCRN").ToString()
                                LicensePWD = dr("Password").ToString()
                                If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) = True Then
                                    Dim objTmpLicDetails As LicenseDetailsV2 = Newtonsoft.Json.JsonConvert.DeserializeObject(Of LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString().Substring(3), LicenseSiteKey))
                                    LicenseProductName = objTmpLicDetails.PN
                                    If objTmpLicDetails.Ver.Length > 5 Then LicenseAY = objTmpLicDetails.Ver.Substring(0, 4)
                                    LicenseFY = objTmpLicDetails.Ver
                                    LicenseLocation = objTmpLicDetails.LO

                                    If objTmpLicDetails.IsLicenseBlocked = True Then
                                        IsLicenseBlocked = True
                                    Else
                                        IsLicenseBlocked = False
                                    End If

                                    If objTmpLicDetails.IsMultiuser = True Then
                                        IsLicenseMultiuser = True
                                    Else
                                        IsLicenseMultiuser = False
                                    End If

                                    If LicenseAY.Substring(0, 4) >= strProductAY And IsLicenseBlocked = False Then
                                        If LicenseProductName = "TaxPro IT Platinum" Then
                                            LicenseType = License_Type.LIC_W_EFILING
                                        Else
                                            LicenseType = License_Type.LIC_W_EFILING_GL
                                        End If
                                    ElseIf LicenseAY.Substring(0, 4) < strProductAY And IsLicenseBlocked = False Then
                                        If Not String.IsNullOrEmpty(LicenseAY) Then
                                            CheckOnlineLicense(LicenseUserId, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, ServerMachineName, True, IsCloudServer)
                                        End If
                                    Else
                                        LicenseType = License_Type.DEMO_ACTIVE
                                    End If
                                    LicenseSiteKeyComputerName = ServerMachineName
                                End If
                            Else
                                'Client side license
                                If dt.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKey='" & strThisMachineSiteKey & "'").Length > 0 Then
                                    ' The client's own registration against this server is matched
                                    ' by this machine's site key.
                                    dr = dt.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKey='" & strThisMachineSiteKey & "'")(0)
                                    LicenseUserId = dr("UserID").ToString()
                                    LicenseSiteKey = dr("SiteKey").ToString()
                                    LicenseTPCRN = dr("TPCRN").ToString()
                                    LicensePWD = dr("Password").ToString()
                                    If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) = True Then
                                        ' The row's SiteKey is the same value as this machine's
                                        ' key because of the filter, so decryption uses the local
                                        ' key.
                                        Dim objTmpLicDetails As LicenseDetailsV2 = Newtonsoft.Json.JsonConvert.DeserializeObject(Of LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString().Substring(3), LicenseSiteKey))
                                        LicenseProductName = objTmpLicDetails.PN
                                        If objTmpLicDetails.Ver.Length > 5 Then LicenseAY = objTmpLicDetails.Ver.Substring(0, 4)
                                        LicenseFY = objTmpLicDetails.Ver
                                        LicenseLocation = objTmpLicDetails.LO

                                        If objTmpLicDetails.IsLicenseBlocked = True Then
                                            IsLicenseBlocked = True
                                        Else
                                            IsLicenseBlocked = False
                                        End If

                                        If objTmpLicDetails.IsMultiuser = True Then
                                            IsLicenseMultiuser = True
                                        Else
                                            IsLicenseMultiuser = False
                                        End If

                                        If LicenseAY.Substring(0, 4) >= strProductAY And IsLicenseBlocked = False Then
                                            If LicenseProductName = "TaxPro IT Platinum" Then
                                                LicenseType = License_Type.LIC_W_EFILING
                                            Else
                                                LicenseType = License_Type.LIC_W_EFILING_GL
                                            End If
                                        ElseIf LicenseAY.Substring(0, 4) < strProductAY And IsLicenseBlocked = False Then
                                            If Not String.IsNullOrEmpty(LicenseFY) Then
                                                CheckOnlineLicense(LicenseUserId, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, Environment.MachineName, True, IsCloudServer)
                                            End If
                                        Else
                                            LicenseType = License_Type.DEMO_ACTIVE
                                        End If
                                        ' For a client license the site key machine is this
                                        ' computer, not the server.
                                        LicenseSiteKeyComputerName = Environment.MachineName
                                    End If
                                Else
                                    'Check Online License
                                    dr = dt.Select("LicenseComputerName='" & ServerMachineName & "'")(0)
                                    Dim LicUserID = dr("UserID").ToString()
                                    Dim LicensePassword = dr("Password").ToString()
                                    If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) = True Then
                                        Dim objTmpLicDetails As LicenseDetailsV2 = Newtonsoft.Json.JsonConvert.DeserializeObject(Of LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString().Substring(3), dr("SiteKey").ToString()))
                                        CheckOnlineLicense(LicUserID, LicensePassword, strThisMachineSiteKey, objTmpLicDetails.LO, ServerMachineName, Environment.MachineName, True, IsCloudServer)
                                    End If
                                End If
                            End If

                        Else
                            ' Reached when the server name fails the local-machine test and
                            ' blnClient is False. It uses the same lookup by this machine's site
                            ' key as the client case.
                            If dt.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKey='" & strThisMachineSiteKey & "'").Length > 0 Then
                                dr = dt.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKey='" & strThisMachineSiteKey & "'")(0)
                                LicenseUserId = dr("UserID").ToString()
                                LicenseSiteKey = dr("SiteKey").ToString()
                                LicenseTPCRN = dr("TPCRN").ToString()
                                LicensePWD = dr("Password").ToString()
                                If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) = True Then
                                    Dim objTmpLicDetails As LicenseDetailsV2 = Newtonsoft.Json.JsonConvert.DeserializeObject(Of LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString().Substring(3), LicenseSiteKey))
                                    LicenseProductName = objTmpLicDetails.PN
                                    If objTmpLicDetails.Ver.Length > 5 Then LicenseAY = objTmpLicDetails.Ver.Substring(0, 4)
                                    LicenseFY = objTmpLicDetails.Ver
                                    LicenseLocation = objTmpLicDetails.LO

                                    If objTmpLicDetails.IsLicenseBlocked = True Then
                                        IsLicenseBlocked = True
                                    Else
                                        IsLicenseBlocked = False
                                    End If

                                    If objTmpLicDetails.IsMultiuser = True Then
                                        IsLicenseMultiuser = True
                                    Else
                                        IsLicenseMultiuser = False
                                    End If

                                    If LicenseAY.Substring(0, 4) >= strProductAY And IsLicenseBlocked = False Then
                                        If LicenseProductName = "TaxPro IT Platinum" Then
                                            LicenseType = License_Type.LIC_W_EFILING
                                        Else
                                            LicenseType = License_Type.LIC_W_EFILING_GL
                                        End If
                                    ElseIf LicenseAY.Substring(0, 4) < strProductAY And IsLicenseBlocked = False Then
                                        If Not String.IsNullOrEmpty(LicenseFY) Then
                                            CheckOnlineLicense(LicenseUserId, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, Environment.MachineName, True, IsCloudServer)
                                        End If
                                    Else
                                        LicenseType = License_Type.DEMO_ACTIVE
                                    End If
                                    LicenseSiteKeyComputerName = Environment.MachineName
                                End If
                            Else
                                If dt.Rows.Count > 0 Then
                                    ' Unlike the client fallback, this path checks that a row for
                                    ' the server exists before it takes one.
                                    If dt.Select("LicenseComputerName='" & ServerMachineName & "'").Length > 0 Then
                                        dr = dt.Select("LicenseComputerName='" & ServerMachineName & "'")(0)
                                        Dim LicUserID = dr("UserID").ToString()
                                        Dim LicensePassword = dr("Password").ToString()
                                        If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) = True Then
                                            Dim objTmpLicDetails As LicenseDetailsV2 = Newtonsoft.Json.JsonConvert.DeserializeObject(Of LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString().Substring(3), dr("SiteKey").ToString()))
                                            CheckOnlineLicense(LicUserID, LicensePassword, strThisMachineSiteKey, objTmpLicDetails.LO, ServerMachineName, Environment.MachineName, True, IsCloudServer)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' No usable registration rows remain. In local mode the old license is migrated
                ' and the license is fetched from the service by TPCRN.
                If String.IsNullOrEmpty(ServerMachineName) Or ServerMachineName.Trim().ToUpper() = Environment.MachineName Then

                    ' This must come first, because it fills LicenseTPCRN and LicenseLocation,
                    ' which the lookup just below needs.
                    CheckOldLicense(ServerMachineName)
                    Dim MachineSiteKey As String = strThisMachineSiteKey.ToString()

                    Dim objResp = RegistrationApi.GetLicenseByTPCRN(LicenseTPCRN, MachineSiteKey, LicenseLocation, ApiProductName, Environment.MachineName, IsCloudServer)
                    If objResp.IsSuccess = True And Not IsNothing(objResp.RespObj) Then
                        LicenseUserId = objResp.RespObj.UserId.ToString()
                        LicensePWD = objResp.RespObj.UserPassword.ToString()
                        ' This machine's site key both decrypts the returned detail and is stored
                        ' as the row's SiteKey. That lets later runs find the row with the local
                        ' SiteKey filter.
                        LicenseSiteKey = MachineSiteKey
                        If Not String.IsNullOrEmpty(objResp.RespObj.EncLicDetail) = True Then
                            Dim objTmpLicDetails As LicenseDetailsV2 = Newtonsoft.Json.JsonConvert.DeserializeObject(Of LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(objResp.RespObj.EncLicDetail.Substring(3), LicenseSiteKey))
                            LicenseProductName = objTmpLicDetails.PN
                            If objTmpLicDetails.Ver.Length > 5 Then LicenseAY = objTmpLicDetails.Ver.Substring(0, 4)
                            LicenseFY = objTmpLicDetails.Ver
                            LicenseLocation = objTmpLicDetails.LO

                            If objTmpLicDetails.IsLicenseBlocked = True Then
                                IsLicenseBlocked = True
                            Else
                                IsLicenseBlocked = False
                            End If

                            If objTmpLicDetails.IsMultiuser = True Then
                                IsLicenseMultiuser = True
                            Else
                                IsLicenseMultiuser = False
                            End If

                            If LicenseAY.Substring(0, 4) >= strProductAY And IsLicenseBlocked = False Then
                                If LicenseProductName = "TaxPro IT Platinum" Then
                                    LicenseType = License_Type.LIC_W_EFILING
                                Else
                                    LicenseType = License_Type.LIC_W_EFILING_GL
                                End If
                            ElseIf LicenseAY.Substring(0, 4) < strProductAY And IsLicenseBlocked = False Then
                                If Not String.IsNullOrEmpty(LicenseFY) Then
                                    CheckOnlineLicense(LicenseUserId, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, Environment.MachineName, True, IsCloudServer)
                                End If
                            Else
                                LicenseType = License_Type.DEMO_ACTIVE
                            End If
                            LicenseSiteKeyComputerName = Environment.MachineName
                            ' The same insert is written with bracketed identifiers for the
                            ' non-MySQL engine and plain names for MySQL. Text values pass through
                            ' SqlText, and the two flags are stored as 1 or 0.
                            If blnIsMySql = False Then
                                StrSql = "Insert into [RegistrationDetails]([UserID],[Location],[Password],LicenseComputerName,SiteKeyComputerName,TPCRN,SiteKey,LicenseKey,BlockLicense,IsMultiuser) Values ('" & SqlText(LicenseUserId) & "','" & SqlText(LicenseLocation) & "','" & SqlText(objResp.RespObj.UserPassword) & "','" & SqlText(ServerMachineName) & "','" & SqlText(Environment.MachineName) & "','" & SqlText(LicenseTPCRN) & "','" & SqlText(MachineSiteKey) & "','" & SqlText(objResp.RespObj.EncLicDetail) & "'," & IIf(objTmpLicDetails.IsLicenseBlocked = True, 1, 0) & "," & IIf(objTmpLicDetails.IsMultiuser = True, 1, 0) & ")"
                            Else
                                StrSql = "Insert into RegistrationDetails(UserID,Location,Password,LicenseComputerName,SiteKeyComputerName,TPCRN,SiteKey,LicenseKey,BlockLicense,IsMultiuser) Values ('" & SqlText(LicenseUserId) & "','" & SqlText(LicenseLocation) & "','" & SqlText(objResp.RespObj.UserPassword) & "','" & SqlText(ServerMachineName) & "','" & SqlText(Environment.MachineName) & "','" & SqlText(LicenseTPCRN) & "','" & SqlText(MachineSiteKey) & "','" & SqlText(objResp.RespObj.EncLicDetail) & "'," & IIf(objTmpLicDetails.IsLicenseBlocked = True, 1, 0) & "," & IIf(objTmpLicDetails.IsMultiuser = True, 1, 0) & ")"
                            End If
                            ' Once this row exists, the next call takes the local branch instead
                            ' of repeating the TPCRN lookup.
                            RunSql(StrSql)
                        End If

                    End If

                End If
            End If
        Catch ex As Exception
            Dim sMsg As String = ex.Message.ToString() & " " & ex.StackTrace.ToString()
            Dim StrErrorInFunction As String = "clsLicenseDtls - CheckLicenseFormDB"
            ' Only the function label is passed to LogError. The message and stack trace built
            ' above are not.
            LogError(StrErrorInFunction)
            ReportErrors()
        End Try
    End Sub

    ''' <summary>
    ''' Asks the registration service for the license by user ID and password, decrypts the returned
    ''' detail with the site key, sets the shared license variables and saves the result to
    ''' RegistrationDetails. Failures are shown to the user, then logged and reported.
    ''' </summary>
    Public Sub CheckOnlineLicense(ByVal strUserID As String, ByVal strPassword As String, ByVal strSiteKey As String, ByVal strLocation As String, _
                                  ByVal LicenseMachineName As String, ByVal strSiteKeyMachineName As String, Optional ByVal ShowResponse As Boolean = False, Optional IsCloudDB As Boolean = False)
        Try
            ' This overwrites the optional argument, so service errors and exceptions always show
            ' a message box whatever the caller passed.
            ShowResponse = True
            ' Sets TLS 1.2 for the whole process before the service call.
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            If IsCloudDB Then
                ' For a cloud database, a hash of the user ID replaces the site key. The license
                ' is then tied to the user rather than to a machine, and this derived key is used
                ' for decryption and stored in the row.
                strSiteKey = TPCrypto.GetHashKey(strUserID)
            End If

            StrSql = "Select * from RegistrationDetails"
            ' The rows are read before the service call. This snapshot decides between update and
            ' insert further down.
            Dim dt As DataTable = GetTable(StrSql)
            Dim objResp = RegistrationApi.GetLicenseByUserID(strUserID, strPassword, strSiteKey, strLocation, ApiProductName, False, strSiteKeyMachineName)
            If objResp.IsSuccess = True And Not IsNothing(objResp.RespObj) Then
                LicenseUserId = objResp.RespObj.UserId.ToString()
                LicensePWD = objResp.RespObj.UserPassword.ToString()
                LicenseSiteKey = strSiteKey
                Dim isShow As Boolean = False
                If Not String.IsNullOrEmpty(objResp.RespObj.EncLicDetail) = True Then
                    Dim objTmpLicDetails As LicenseDetailsV2 = Newtonsoft.Json.JsonConvert.DeserializeObject(Of LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(objResp.RespObj.EncLicDetail.Substring(3), LicenseSiteKey))
                    LicenseProductName = objTmpLicDetails.PN
                    If objTmpLicDetails.Ver.Length > 5 Then LicenseAY = objTmpLicDetails.Ver.Substring(0, 4)
                    ' A version different from the one held before the call triggers a notice
                    ' after saving. The first call in a session, when LicenseFY is still empty,
                    ' also shows it.
                    If LicenseFY <> objTmpLicDetails.Ver Then
                        isShow = True
                    End If
                    LicenseFY = objTmpLicDetails.Ver
                    strLocation = objTmpLicDetails.LO
                    If objTmpLicDetails.IsLicenseBlocked = True Then
                        IsLicenseBlocked = True
                    Else
                        IsLicenseBlocked = False
                    End If

                    If objTmpLicDetails.IsMultiuser = True Then
                        IsLicenseMultiuser = True
                    Else
                        IsLicenseMultiuser = False
                    End If

                    ' Together with the next test, this makes every unblocked license licensed.
                    ' For product year "2024", a license year of "2025" passes the first test and
                    ' "2022" the second. Only a blocked license reaches the demo type.
                    If LicenseAY.Substring(0, 4) >= strProductAY And IsLicenseBlocked = False Then
                        If LicenseProductName = "TaxPro IT Platinum" Then
                            LicenseType = License_Type.LIC_W_EFILING
                        Else
                            LicenseType = License_Type.LIC_W_EFILING_GL
                        End If
                    ElseIf LicenseAY.Substring(0, 4) <= strProductAY And IsLicenseBlocked = False Then
                        If LicenseProductName = "TaxPro IT Platinum" Then
                            LicenseType = License_Type.LIC_W_EFILING
                        Else
                            LicenseType = License_Type.LIC_W_EFILING_GL
                        End If

                    Else
                        LicenseType = License_Type.DEMO_ACTIVE
                    End If

                    ' The site key machine passed by the caller is recorded. Callers pass either
                    ' the server name or this computer's name, depending on the mode.
                    LicenseSiteKeyComputerName = strSiteKeyMachineName.ToString()

                    ' A row matching the user, the location from the decrypted detail and the site
                    ' key is updated with the machine names, the key and the flags. Otherwise a
                    ' new row is inserted, using whatever LicenseTPCRN currently holds.
                    If dt.Select("UserID ='" & LicenseUserId & "' And Location='" & strLocation & "' And SiteKey='" & LicenseSiteKey & "'").Length > 0 Then
                        StrSql = "Update RegistrationDetails Set LicenseComputerName ='" & SqlText(LicenseMachineName) & "', SiteKeyComputerName='" & SqlText(strSiteKeyMachineName) & "', LicenseKey='" & SqlText(objResp.RespObj.EncLicDetail) & "', BlockLicense=" & IIf(objTmpLicDetails.IsLicenseBlocked = True, 1, 0) & ", IsMultiuser =" & IIf(objTmpLicDetails.IsMultiuser = True, 1, 0) & " Where UserID ='" & SqlText(LicenseUserId) & "' And Location='" & SqlText(strLocation) & "' And SiteKey='" & SqlText(LicenseSiteKey) & "'"
                    Else
                        StrSql = "Insert into RegistrationDetails(UserID,Location,Password,LicenseComputerName,SiteKeyComputerName,TPCRN,SiteKey,LicenseKey,BlockLicense,IsMultiuser) Values ('" & SqlText(LicenseUserId) & "','" & SqlText(strLocation) & "','" & SqlText(objResp.RespObj.UserPassword) & "','" & SqlText(LicenseMachineName) & "','" & SqlText(strSiteKeyMachineName) & "','" & SqlText(LicenseTPCRN) & "','" & SqlText(strSiteKey) & "','" & SqlText(objResp.RespObj.EncLicDetail) & "'," & IIf(objTmpLicDetails.IsLicenseBlocked = True, 1, 0) & "," & IIf(objTmpLicDetails.IsMultiuser = True, 1, 0) & ")"
                    End If

                    RunSql(StrSql)
                End If
                ' The notice appears only when a license detail was received and its version
                ' changed.
                If isShow = True Then
                    MsgBox("Dear Valued Client Your License Updated for A.Y." & LicenseAY)
                End If
            Else
                If ShowResponse Then
                    ' When the service call fails, the error code and outcome text are shown as
                    ' returned, and no shared variable is changed.
                    MsgBox(objResp.ErrorCode & " - " & objResp.TxnOutcome)
                End If
            End If
        Catch ex As Exception
            Dim strEx As String = ex.Message
            If ShowResponse Then
                MsgBox(ex.Message)
            End If
            Dim StrErrorInFunction As String = "fromRegistrationNew - CheckOnlineLicense()"
            LogError(StrErrorInFunction)
            ReportErrors()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the first row of the older LicenseDetails table and decrypts TPCRN and Location with
    ''' DecryptString. A DBNull value becomes an empty string. With no rows both variables keep
    ''' their previous values.
    ''' </summary>
    Public Sub CheckOldLicense(ByVal strSitekeyServerName As String)
        ' Any runtime error jumps to the err label, so values assigned before the error stay set.
        On Error GoTo err
        StrSql = "Select * from LicenseDetails"
        Dim dt As DataTable = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            LicenseTPCRN = IIf(IsDBNull(dt.Rows(0)("TPCRN")), "", DecryptString(dt.Rows(0)("TPCRN")))
            ' Only the location is trimmed, so that it matches when later compared with or sent as
            ' a location.
            LicenseLocation = Trim(IIf(IsDBNull(dt.Rows(0)("Location")), "", DecryptString(dt.Rows(0)("Location"))))
        End If
        Exit Sub
err:
        Dim StrErrorInFunction As String = "frmRegistration - CheckLicense()"
        LogError(StrErrorInFunction)
        ReportErrors()
    End Sub

    ''' <summary>
    ''' Tests internet reachability by opening a stream to a public web page. Any exception,
    ''' including a timeout, returns False. The Using blocks dispose the stream and the client even
    ''' on the early return, and while offline the call waits for the WebClient timeout.
    ''' </summary>
    Public Function CheckForInternetConnection() As Boolean
        Try
            Using objWebClient = New WebClient()
                Using objStream = objWebClient.OpenRead("http://www.google.com")
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function

End Class
