' Works out which license tier the application runs under and keeps the local RegistrationDetails
' table in step with the registration service. CheckLicenseFromDB picks one stored registration
' row by server type, by machine role (server or client) and by site key, and decrypts its
' LicenseKey into a LicenseDetailsV2. It then compares the license assessment year with the
' product year, and either sets the shared License* globals directly or calls CheckOnlineLicense
' to fetch fresh details and write them back. When the table is empty, CheckOldLicense supplies
' the legacy TPCRN and location so the server can register by TPCRN. Every method shares StrSql
' and the global license fields, so each call overwrites what an earlier one set.
Imports PrideTor
Imports System.Net
Imports Newtonsoft.Json


Public Class clsLicenseDtls
    ''' <summary>
    ''' Starts empty for each new instance, so the first CheckLicenseFromDB call on any instance
    ''' always asks LicenseKey for this machine's bound site key.
    ''' </summary>
    Dim strThisMachineSiteKey As String = ""
    ''' <summary>
    ''' Product assessment year as text, taken from the first four characters of the first year
    ''' entry on the assessee index form. The field initializer runs on construction, so that combo
    ''' must already hold at least one item. Every AY test in this class compares it as a string
    ''' against a four-character year, and for equal-length digit strings that ordering matches
    ''' numeric order, e.g. "2026" &gt;= "2025".
    ''' </summary>
    Dim strProductAY As String = Left(frmAssesseeIndex.cboAY.Items(0).ToString, 4)
    ''' <summary>
    ''' Site key that an earlier run saved in application settings under this computer's name. It is
    ''' used as a fallback when no row matches the freshly generated key.
    ''' </summary>
    Dim OldAppSettingSiteKey As String = ""


#Region "CheckLicenseFromDB"
    ''' <summary>
    ''' Check License 
    ''' SiteKey Machine Specific
    ''' if NullOrEmpty Create Siteky
    '''  
    ''' </summary>
    ''' <param name="ServerMachineName"></param>
    Sub CheckLicenseFromDB(ByVal ServerMachineName As String)
        ' Declared but never assigned, so the IsNullOrEmpty(str) test on the old-site-key branch
        ' always passes.
        Dim str As String
        
        Try

            ' The app-setting row whose KeyName is exactly this computer's name holds the
            ' previously saved site key, if there is one.
            If dsApplicationSetting.Tables(0).Select("KeyName ='" & SystemInformation.ComputerName & "'").Length > 0 Then
                OldAppSettingSiteKey = dsApplicationSetting.Tables(0).Select("KeyName ='" & SystemInformation.ComputerName & "'")(0)("KeyValue")
            End If
            ' If GetServerBoundSiteKey throws, the empty catch leaves the key as "" and nothing is
            ' saved. Later SiteKey filters then look for rows with an empty key.
            If strThisMachineSiteKey = "" Then
                Try
                    strThisMachineSiteKey = LicenseKey.GetServerBoundSiteKey()
                    ' Saved under "NewSiteKey", which is separate from the per-computer key read
                    ' above.
                    AddUpdateApplicationSetting("NewSiteKey", strThisMachineSiteKey)
                Catch ex As Exception
                End Try
            End If

            ' A ServerType option of exactly "CloudServer" switches to the cloud path below, which
            ' reads only the last registration row. It also makes CheckOnlineLicense derive the
            ' site key from the user ID.
            Dim blnIsCloudServer As Boolean = False
            If dtOption.Select("KeyName ='ServerType'").Length > 0 Then
                If dtOption.Select("KeyName = 'ServerType'")(0)("KeyValue").ToString = "CloudServer" Then
                    blnIsCloudServer = True
                End If
            End If
            ' A case-insensitive name mismatch marks this process as a client. The flag is only
            ' ever raised here, never cleared.
            If UCase(ServerMachineName) <> UCase(SystemInformation.ComputerName) Then
                blnClient = True
            End If

            ' Loads every registration row once. All later lookups in this method filter this
            ' in-memory copy rather than re-querying.
            StrSql = "Select * from RegistrationDetails"
            Dim dt As DataTable = GetTable(StrSql)
            If dt.Rows.Count > 0 Then
                ' A first row belonging to one of a few fixed accounts gets a fixed year and the
                ' full e-filing type, then returns with no decryption and no online check.
                If dt.Rows(0)("UserID").ToString = "licensee.one@example.com" Then
                    LicenseUserId = dt.Rows(0)("UserID").ToString
                    LicenseSiteKey = dt.Rows(0)("SiteKey").ToString
                    LicenseTPCRN = dt.Rows(0)("TPCRN").ToString
                    LicensePWD = dt.Rows(0)("Password").ToString
                    LicenseFY = "2026-2027"
                    LicenseAY = "2026"
                    LicenseType = License_Type.LIC_W_EFILING
                    Exit Sub

                ElseIf dt.Rows(0)("UserID").ToString = "licensee.two@example.com" Or dt.Rows(0)("UserID").ToString = "licensee.three@example.com" Or dt.Rows(0)("UserID").ToString = "licensee.four@example.com" Then
                    LicenseUserId = dt.Rows(0)("UserID").ToString
                    LicenseSiteKey = dt.Rows(0)("SiteKey").ToString
                    LicenseTPCRN = dt.Rows(0)("TPCRN").ToString
                    LicensePWD = dt.Rows(0)("Password").ToString
                    LicenseFY = "2026-2027"
                    LicenseAY = "2026"
                    LicenseType = License_Type.LIC_W_EFILING
                    Exit Sub
                End If
            End If
            ' A cloud server trusts the newest row, the last one read. The method always exits
            ' after this block, whether or not that row carries a LicenseKey.
            If dt.Rows.Count > 0 Then
                If blnIsCloudServer Then
                    Dim dr As DataRow = dt.Rows(dt.Rows.Count - 1)
                    Dim LoginUser = dr("UserID").ToString
                    Dim LoginPwd As String = dr("Password").ToString
                    If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) Then
                        Dim isApiPolling As Boolean = False
                        ' The stored key carries a three-character prefix that is dropped before
                        ' decryption. The rest is Base64 AES text, keyed by the row's own SiteKey,
                        ' which decrypts to the JSON of LicenseDetailsV2.
                        Dim objLicDetail As LicenseDetailsV2 = JsonConvert.DeserializeObject(Of LicenseDetailsV2)(TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString.Substring(3), dr("SiteKey").ToString))
                        LicenseProductName = objLicDetail.PN
                        ' Ver is a year range such as "2026-2027". Its length of 9 is greater than
                        ' 5, so LicenseAY becomes "2026". A shorter Ver leaves LicenseAY at its
                        ' previous value.
                        If objLicDetail.Ver.Length > 5 Then LicenseAY = objLicDetail.Ver.Substring(0, 4)
                        LicenseFY = objLicDetail.Ver
                        LicenseLocation = objLicDetail.LO
                        If objLicDetail.IsLicenseBlocked Then
                            IsLicenseBlocked = True
                        Else
                            IsLicenseBlocked = False
                        End If
                        If objLicDetail.IsMultiuser Then
                            IsLicenseMultiuser = True
                        Else
                            IsLicenseMultiuser = False
                        End If

                        ' A LicenseAY shorter than four characters makes Substring throw, and
                        ' control goes to the outer catch. Otherwise there are three outcomes. A
                        ' current or newer year sets the type from the product name. An older year
                        ' triggers an online refresh. A blocked license becomes DEMO_ACTIVE on
                        ' this path.
                        If LicenseAY.Substring(0, 4) >= strProductAY And Not IsLicenseBlocked Then
                            ' Only this one exact product name gets LIC_W_EFILING. Every other
                            ' product name gets the GL variant.
                            If LicenseProductName = "TaxPro IT Platinum" Then
                                LicenseType = License_Type.LIC_W_EFILING
                            Else
                                LicenseType = License_Type.LIC_W_EFILING_GL
                            End If
                        ElseIf LicenseAY.Substring(0, 4) < strProductAY And Not IsLicenseBlocked Then
                            If Not String.IsNullOrEmpty(LicenseFY) Then
                                ' The global password is used when already set, and the row's
                                ' password only fills it when it is Nothing.
                                If LicensePWD Is Nothing Then LicensePWD = LoginPwd
                                ' Marks that the online check has already run, so the silent check
                                ' after this block is skipped.
                                isApiPolling = True
                                CheckOnlineLicense(LoginUser, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, Environment.MachineName, True, blnIsCloudServer)
                            End If
                        Else
                            LicenseType = License_Type.DEMO_ACTIVE
                        End If

                        LicenseSiteKeyComputerName = Environment.MachineName
                        ' For current or blocked licenses, this still syncs with the service,
                        ' using this machine's generated key and ShowResponse False. Failures
                        ' therefore stay silent.
                        If Not isApiPolling Then CheckOnlineLicense(LoginUser, LoginPwd, strThisMachineSiteKey, objLicDetail.LO, ServerMachineName, Environment.MachineName, False, blnIsCloudServer)
                    End If
                    Exit Sub
                End If


                ' The local path covers a caller that passes no server name, or one whose trimmed
                ' upper-case name equals Environment.MachineName as returned.
                If String.IsNullOrEmpty(ServerMachineName) Or ServerMachineName.Trim.ToUpper = Environment.MachineName Then
                    'get license detail for current site key
                    If dt.Select("SiteKey='" & strThisMachineSiteKey & "'").Length > 0 Then
                        Dim dr As DataRow = dt.Select("SiteKey='" & strThisMachineSiteKey & "'")(0)
                        LicenseUserId = dr("UserID").ToString
                        LicenseSiteKey = dr("SiteKey").ToString
                        LicenseTPCRN = dr("TPCRN").ToString
                        LicensePWD = dr("Password").ToString
                        If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) Then
                            ' Decrypts with this machine's generated key, which equals the row's
                            ' SiteKey because the row was selected by that key.
                            Dim objLicDetail As LicenseDetailsV2 = JsonConvert.DeserializeObject(Of LicenseDetailsV2)(TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString.Substring(3), strThisMachineSiteKey))
                            ' If the JSON yields no object, the license falls back to DEMO_ACTIVE
                            ' and the method stops before any online check.
                            If IsNothing(objLicDetail) Then
                                LicenseType = License_Type.DEMO_ACTIVE
                                Exit Sub
                            End If
                            LicenseProductName = objLicDetail.PN
                            ' This early type is overwritten below when the license is blocked.
                            ' For an older year it is replaced by the online result, or kept when
                            ' offline.
                            If LicenseProductName = "TaxPro IT Platinum" Then
                                LicenseType = License_Type.LIC_W_EFILING
                            Else
                                LicenseType = License_Type.LIC_W_EFILING_GL
                            End If
                            If objLicDetail.Ver.Length > 5 Then LicenseAY = objLicDetail.Ver.Substring(0, 4)
                            LicenseFY = objLicDetail.Ver
                            LicenseLocation = objLicDetail.LO
                            If objLicDetail.IsLicenseBlocked Then
                                IsLicenseBlocked = True
                            Else
                                IsLicenseBlocked = False
                            End If
                            If objLicDetail.IsMultiuser Then
                                IsLicenseMultiuser = True
                            Else
                                IsLicenseMultiuser = False
                            End If

                            If LicenseAY.Substring(0, 4) >= strProductAY And Not IsLicenseBlocked Then

                                If LicenseProductName = "TaxPro IT Platinum" Then
                                    LicenseType = License_Type.LIC_W_EFILING
                                Else
                                    LicenseType = License_Type.LIC_W_EFILING_GL
                                End If

                                If Not String.IsNullOrEmpty(LicenseAY) Then
                                    ' The online check runs at most once a day per computer. The
                                    ' date of the last check sits in an app setting whose KeyName
                                    ' is the computer name followed by "Checked".
                                    Dim blnTodayNotChecked As Boolean = True
                                    '----      Check instance must show yesterday's license

                                    If dsApplicationSetting.Tables(0).Select("KeyName ='" & SystemInformation.ComputerName & "Checked'").Length > 0 Then
                                        ' In a DataTable filter the + joins the two string
                                        ' literals, so this finds the same "<computer>Checked" key
                                        ' as the test above.
                                        Dim strToday As String = dsApplicationSetting.Tables(0).Select("KeyName ='" & SystemInformation.ComputerName & "'+'Checked'")(0)("KeyValue")
                                        If IsDate(strToday) Then
                                            ' Both sides go through CDate, the stored text and
                                            ' today's date formatted as dd/MM/yyyy. Equal dates
                                            ' clear the flag, and today's online call is skipped.
                                            If CDate(strToday) = CDate(Format(Date.Now.Date, "dd/MM/yyyy")) Then
                                                blnTodayNotChecked = False
                                            End If
                                        End If
                                    End If
                                    If CheckForInternetConnection() And blnTodayNotChecked Then
                                        '---check license every day.
                                        CheckOnlineLicense(LicenseUserId, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, ServerMachineName, True, blnIsCloudServer)
                                        ' The date is stored whenever the call was attempted.
                                        ' CheckOnlineLicense handles its own errors, so a failed
                                        ' lookup still counts as today's check.
                                        AddUpdateApplicationSetting(SystemInformation.ComputerName & "Checked", Format(Date.Now.Date, "dd/MM/yyyy"))
                                    End If

                                End If

                            ElseIf LicenseAY.Substring(0, 4) < strProductAY And Not IsLicenseBlocked Then

                                If Not String.IsNullOrEmpty(LicenseAY) Then
                                    ' An older license year always retries online when connected,
                                    ' with no daily limit.
                                    If CheckForInternetConnection() Then
                                        CheckOnlineLicense(LicenseUserId, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, ServerMachineName, True, blnIsCloudServer)
                                    Else
                                        ' With no connection, an older-year license keeps its full
                                        ' type until the next online check.
                                        If LicenseProductName = "TaxPro IT Platinum" Then
                                            LicenseType = License_Type.LIC_W_EFILING
                                        Else
                                            LicenseType = License_Type.LIC_W_EFILING_GL
                                        End If
                                    End If
                                End If
                            ElseIf IsLicenseBlocked Then
                                ' On this local path a blocked license becomes DEMO_EXPIRED. The
                                ' cloud branch above maps blocked to DEMO_ACTIVE instead.
                                LicenseType = License_Type.DEMO_EXPIRED
                            Else
                                LicenseType = License_Type.DEMO_ACTIVE
                            End If
                            ' Records which computer owns the site key. Here that is the server
                            ' name passed in.
                            LicenseSiteKeyComputerName = ServerMachineName
                        End If


                    ElseIf dt.Select("SiteKey='" & OldAppSettingSiteKey & "'").Length > 0 And String.IsNullOrEmpty(str) Then
                        Dim dr As DataRow = dt.Select("SiteKey='" & OldAppSettingSiteKey & "'")(0)
                        LicenseUserId = dr("UserID").ToString
                        LicenseSiteKey = dr("SiteKey").ToString
                        LicenseTPCRN = dr("TPCRN").ToString
                        LicensePWD = dr("Password").ToString
                        If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) Then
                            ' Decrypts with the old row's own key, because the license text in
                            ' that row was stored under it.
                            Dim objLicDetail As LicenseDetailsV2 = JsonConvert.DeserializeObject(Of LicenseDetailsV2)(TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString.Substring(3), LicenseSiteKey))
                            If IsNothing(objLicDetail) Then
                                LicenseType = License_Type.DEMO_ACTIVE
                                Exit Sub
                            End If
                            LicenseProductName = objLicDetail.PN
                            If LicenseProductName = "TaxPro IT Platinum" Then
                                LicenseType = License_Type.LIC_W_EFILING
                            Else
                                LicenseType = License_Type.LIC_W_EFILING_GL
                            End If
                            If objLicDetail.Ver.Length > 5 Then LicenseAY = objLicDetail.Ver.Substring(0, 4)
                            LicenseFY = objLicDetail.Ver
                            LicenseLocation = objLicDetail.LO
                            If objLicDetail.IsLicenseBlocked Then
                                IsLicenseBlocked = True
                            Else
                                IsLicenseBlocked = False
                            End If
                            If objLicDetail.IsMultiuser Then
                                IsLicenseMultiuser = True
                            Else
                                IsLicenseMultiuser = False
                            End If
                            If LicenseAY.Substring(0, 4) >= strProductAY And Not IsLicenseBlocked Then
                                If LicenseProductName = "TaxPro IT Platinum" Then
                                    LicenseType = License_Type.LIC_W_EFILING
                                Else
                                    LicenseType = License_Type.LIC_W_EFILING_GL
                                End If
                                If Not String.IsNullOrEmpty(LicenseAY) Then
                                    If CheckForInternetConnection() Then
                                        ' The refresh sends this machine's new key.
                                        ' CheckOnlineLicense then decrypts, matches and stores
                                        ' under that key, so no row with the old key matches its
                                        ' update filter. It inserts a new row under the current
                                        ' key instead, and the old row stays as it was.
                                        CheckOnlineLicense(LicenseUserId, LicensePWD, strThisMachineSiteKey, LicenseLocation, ServerMachineName, ServerMachineName, True, blnIsCloudServer)
                                    End If
                                End If

                            ElseIf LicenseAY.Substring(0, 4) < strProductAY And Not IsLicenseBlocked Then
                                If Not String.IsNullOrEmpty(LicenseAY) Then
                                    If CheckForInternetConnection() Then
                                        ' Unlike the current-key branch, both the current-year and
                                        ' older-year cases here refresh online whenever connected,
                                        ' with no once-a-day record.
                                        CheckOnlineLicense(LicenseUserId, LicensePWD, strThisMachineSiteKey, LicenseLocation, ServerMachineName, ServerMachineName, True, blnIsCloudServer)
                                    End If
                                End If
                            ElseIf IsLicenseBlocked Then
                                LicenseType = License_Type.DEMO_EXPIRED
                            Else
                                LicenseType = License_Type.DEMO_ACTIVE
                            End If
                            ' The owning computer is recorded as the server name passed in, the
                            ' same as on the current-key branch.
                            LicenseSiteKeyComputerName = ServerMachineName
                        End If
                    End If
                ElseIf blnClient Then
                    ' On a client, a row whose license computer and site-key computer are both the
                    ' server is the server's own registration.
                    If dt.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKeyComputerName='" & ServerMachineName & "'").Length > 0 Then
                        'check license detail by Server Machine name as Site key Machine.
                        Dim dr As DataRow = dt.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKeyComputerName='" & ServerMachineName & "'")(0)
                        ' The client adopts the server's row only when its IsMultiuser text is
                        ' "1". Otherwise it looks for a registration under its own key.
                        If dr("IsMultiuser").ToString = "1" Then
                            LicenseUserId = dr("UserID").ToString
                            LicenseSiteKey = dr("SiteKey").ToString
                            LicenseTPCRN = dr("TPCRN").ToString
                            LicensePWD = dr("Password").ToString
                            If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) Then
                                ' Uses the row's SiteKey, already copied into LicenseSiteKey, as
                                ' the decryption key.
                                Dim objLicDetail As LicenseDetailsV2 = JsonConvert.DeserializeObject(Of LicenseDetailsV2)(TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString.Substring(3), LicenseSiteKey))
                                LicenseProductName = objLicDetail.PN
                                If objLicDetail.Ver.Length > 5 Then LicenseAY = objLicDetail.Ver.Substring(0, 4)
                                LicenseFY = objLicDetail.Ver
                                LicenseLocation = objLicDetail.LO
                                If objLicDetail.IsLicenseBlocked Then
                                    IsLicenseBlocked = True
                                Else
                                    IsLicenseBlocked = False
                                End If
                                If objLicDetail.IsMultiuser Then
                                    IsLicenseMultiuser = True
                                Else
                                    IsLicenseMultiuser = False
                                End If

                                If LicenseAY.Substring(0, 4) >= strProductAY And Not IsLicenseBlocked Then
                                    If LicenseProductName = "TaxPro IT Platinum" Then
                                        LicenseType = License_Type.LIC_W_EFILING
                                    Else
                                        LicenseType = License_Type.LIC_W_EFILING_GL
                                    End If
                                ElseIf LicenseAY.Substring(0, 4) < strProductAY And Not IsLicenseBlocked Then
                                    If Not String.IsNullOrEmpty(LicenseAY) Then
                                        ' Passes ServerMachineName for both machine names, so the
                                        ' refreshed row keeps the server as its site-key computer.
                                        CheckOnlineLicense(LicenseUserId, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, ServerMachineName, True, blnIsCloudServer)
                                    End If
                                Else
                                    LicenseType = License_Type.DEMO_ACTIVE
                                End If
                                ' A multi-user client that shares the server's registration
                                ' records the server as the key-owning computer.
                                LicenseSiteKeyComputerName = ServerMachineName
                            End If
                        Else
                            ' Looks for a registration this client made under its own key against
                            ' the same server.
                            If dt.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKey='" & strThisMachineSiteKey & "'").Length > 0 Then
                                Dim dr2 As DataRow = dt.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKey='" & strThisMachineSiteKey & "'")(0)
                                LicenseUserId = dr2("UserID").ToString
                                LicenseSiteKey = dr2("SiteKey").ToString
                                LicenseTPCRN = dr2("TPCRN").ToString
                                LicensePWD = dr2("Password").ToString
                                If Not String.IsNullOrEmpty(dr2("LicenseKey").ToString()) Then
                                    Dim objLicDetail As LicenseDetailsV2 = JsonConvert.DeserializeObject(Of LicenseDetailsV2)(TPCrypto.AesDecryptBase64ToUTF8(dr2("LicenseKey").ToString.Substring(3), LicenseSiteKey))
                                    LicenseProductName = objLicDetail.PN
                                    If objLicDetail.Ver.Length > 5 Then LicenseAY = objLicDetail.Ver.Substring(0, 4)
                                    LicenseFY = objLicDetail.Ver
                                    LicenseLocation = objLicDetail.LO
                                    If objLicDetail.IsLicenseBlocked Then
                                        IsLicenseBlocked = True
                                    Else
                                        IsLicenseBlocked = False
                                    End If
                                    If objLicDetail.IsMultiuser Then
                                        IsLicenseMultiuser = True
                                    Else
                                        IsLicenseMultiuser = False
                                    End If

                                    If LicenseAY.Substring(0, 4) >= strProductAY And Not IsLicenseBlocked Then
                                        If LicenseProductName = "TaxPro IT Platinum" Then
                                            LicenseType = License_Type.LIC_W_EFILING
                                        Else
                                            LicenseType = License_Type.LIC_W_EFILING_GL
                                        End If
                                    ElseIf LicenseAY.Substring(0, 4) < strProductAY And Not IsLicenseBlocked Then
                                        If Not String.IsNullOrEmpty(LicenseFY) Then
                                            ' The site-key machine is this client, so any row the
                                            ' refresh writes records the client as
                                            ' SiteKeyComputerName.
                                            CheckOnlineLicense(LicenseUserId, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, Environment.MachineName, True, blnIsCloudServer)
                                        End If
                                    Else
                                        LicenseType = License_Type.DEMO_ACTIVE
                                    End If
                                    ' Here the client's own name is recorded, because the license
                                    ' row was selected by this machine's key.
                                    LicenseSiteKeyComputerName = Environment.MachineName
                                End If
                            Else
                                'Client Update in same site key until he change.
                                Dim dr2 As DataRow = dt.Select("LicenseComputerName='" & ServerMachineName & "'")(0)
                                Dim LoginUser = dr2("UserID").ToString
                                Dim LoginPwd As String = dr2("Password").ToString
                                If Not String.IsNullOrEmpty(dr2("LicenseKey").ToString()) Then
                                    Dim objLicDetail As LicenseDetailsV2 = JsonConvert.DeserializeObject(Of LicenseDetailsV2)(TPCrypto.AesDecryptBase64ToUTF8(dr2("LicenseKey").ToString.Substring(3), dr2("SiteKey").ToString))
                                    ' Decryption uses the server row's key, but the online call
                                    ' uses this machine's key. The resulting row is therefore
                                    ' written under the client's key, and the next run finds it
                                    ' through the own-key lookup.
                                    CheckOnlineLicense(LoginUser, LoginPwd, strThisMachineSiteKey, objLicDetail.LO, ServerMachineName, Environment.MachineName, True, blnIsCloudServer)
                                End If
                            End If
                        End If
                    ElseIf dt.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKey='" & strThisMachineSiteKey & "'").Length > 0 Then
                        Dim dr As DataRow = dt.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKey='" & strThisMachineSiteKey & "'")(0)
                        LicenseUserId = dr("UserID").ToString
                        LicenseSiteKey = dr("SiteKey").ToString
                        LicenseTPCRN = dr("TPCRN").ToString
                        LicensePWD = dr("Password").ToString
                        If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) Then
                            ' Decrypts with the row's SiteKey, which is this machine's generated
                            ' key because the row was selected by it.
                            Dim objLicDetail As LicenseDetailsV2 = JsonConvert.DeserializeObject(Of LicenseDetailsV2)(TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString.Substring(3), LicenseSiteKey))
                            LicenseProductName = objLicDetail.PN
                            If objLicDetail.Ver.Length > 5 Then LicenseAY = objLicDetail.Ver.Substring(0, 4)
                            LicenseFY = objLicDetail.Ver
                            LicenseLocation = objLicDetail.LO
                            If objLicDetail.IsLicenseBlocked Then
                                IsLicenseBlocked = True
                            Else
                                IsLicenseBlocked = False
                            End If
                            If objLicDetail.IsMultiuser Then
                                IsLicenseMultiuser = True
                            Else
                                IsLicenseMultiuser = False
                            End If

                            If LicenseAY.Substring(0, 4) >= strProductAY And Not IsLicenseBlocked Then
                                If LicenseProductName = "TaxPro IT Platinum" Then
                                    LicenseType = License_Type.LIC_W_EFILING
                                Else
                                    LicenseType = License_Type.LIC_W_EFILING_GL
                                End If
                            ElseIf LicenseAY.Substring(0, 4) < strProductAY And Not IsLicenseBlocked Then
                                If Not String.IsNullOrEmpty(LicenseFY) Then
                                    ' The refreshed row records this client as
                                    ' SiteKeyComputerName, and ServerMachineName as the license
                                    ' computer.
                                    CheckOnlineLicense(LicenseUserId, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, Environment.MachineName, True, blnIsCloudServer)
                                End If
                            Else
                                LicenseType = License_Type.DEMO_ACTIVE
                            End If
                            ' The client's own name is recorded as the owner, because the row was
                            ' selected by this machine's key.
                            LicenseSiteKeyComputerName = Environment.MachineName
                        End If
                    Else
                        ' Client Update in same site key until he change.
                        If dt.Rows.Count > 0 Then
                            ' Same route as the non-multi-user fallback above. The location comes
                            ' from any row for this server, and the client then registers online
                            ' with its own key.
                            If dt.Select("LicenseComputerName='" & ServerMachineName & "'").Length > 0 Then
                                'check license detail by Server Machine name as Site key Machine.
                                Dim dr As DataRow = dt.Select("LicenseComputerName='" & ServerMachineName & "'")(0)
                                Dim LoginUser = dr("UserID").ToString
                                Dim LoginPwd As String = dr("Password").ToString
                                If Not String.IsNullOrEmpty(dr("LicenseKey").ToString()) Then
                                    ' Decrypts the server row with that row's own SiteKey, only to
                                    ' read the location.
                                    Dim objLicDetail As LicenseDetailsV2 = JsonConvert.DeserializeObject(Of LicenseDetailsV2)(TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString.Substring(3), dr("SiteKey").ToString))
                                    ' The client registers online under its own key, sending
                                    ' ShowResponse True so a failure is shown.
                                    CheckOnlineLicense(LoginUser, LoginPwd, strThisMachineSiteKey, objLicDetail.LO, ServerMachineName, Environment.MachineName, True, blnIsCloudServer)
                                End If
                            End If
                        End If
                    End If
                End If


            Else
                ' With no registration rows at all, only the server side does anything. A client
                ' with an empty table leaves the license globals untouched.
                If String.IsNullOrEmpty(ServerMachineName) Or ServerMachineName.Trim.ToUpper = Environment.MachineName Then
                    ' Must run first, because it fills LicenseTPCRN and LicenseLocation from the
                    ' legacy table, and the TPCRN lookup below depends on both.
                    CheckOldLicense(ServerMachineName)
                    Dim strSiteKey As String = strThisMachineSiteKey.ToString
                    Dim objReg As TxnRespWithObj(Of RegistrationDetails)
                    ' Fetches the license by TPCRN, bound to this machine's generated key, so the
                    ' returned license text can be decrypted with that key.
                    objReg = RegistrationApi.GetLicenseByTPCRN(LicenseTPCRN, strSiteKey, LicenseLocation, ApiProductName, Environment.MachineName, blnIsCloudServer)
                    ' A failed or empty response leaves the table empty, so the same lookup runs
                    ' again on the next start.
                    If objReg.IsSuccess And Not IsNothing(objReg.RespObj) Then
                        LicenseUserId = objReg.RespObj.UserId.ToString
                        LicensePWD = objReg.RespObj.UserPassword.ToString
                        LicenseSiteKey = strSiteKey
                        If Not String.IsNullOrEmpty(objReg.RespObj.EncLicDetail) Then
                            Dim objLicDetail As LicenseDetailsV2 = JsonConvert.DeserializeObject(Of LicenseDetailsV2)(TPCrypto.AesDecryptBase64ToUTF8(objReg.RespObj.EncLicDetail.Substring(3), LicenseSiteKey))
                            LicenseProductName = objLicDetail.PN
                            If objLicDetail.Ver.Length > 5 Then LicenseAY = objLicDetail.Ver.Substring(0, 4)
                            LicenseFY = objLicDetail.Ver
                            LicenseLocation = objLicDetail.LO
                            If objLicDetail.IsLicenseBlocked Then
                                IsLicenseBlocked = True
                            Else
                                IsLicenseBlocked = False
                            End If
                            If objLicDetail.IsMultiuser Then
                                IsLicenseMultiuser = True
                            Else
                                IsLicenseMultiuser = False
                            End If

                            If LicenseAY.Substring(0, 4) >= strProductAY And Not IsLicenseBlocked Then
                                If LicenseProductName = "TaxPro IT Platinum" Then
                                    LicenseType = License_Type.LIC_W_EFILING
                                Else
                                    LicenseType = License_Type.LIC_W_EFILING_GL
                                End If
                            ElseIf LicenseAY.Substring(0, 4) < strProductAY And Not IsLicenseBlocked Then
                                If Not String.IsNullOrEmpty(LicenseFY) Then
                                    ' An older year on a fresh registration still refreshes by
                                    ' user ID, with this machine as the site-key computer.
                                    CheckOnlineLicense(LicenseUserId, LicensePWD, LicenseSiteKey, LicenseLocation, ServerMachineName, Environment.MachineName, True, blnIsCloudServer)
                                End If
                            Else
                                LicenseType = License_Type.DEMO_ACTIVE
                            End If

                            ' The new registration's key was generated on this machine, so this
                            ' machine is recorded as its owner.
                            LicenseSiteKeyComputerName = Environment.MachineName

                            ' The two statements differ only in identifier quoting. The SQL Server
                            ' form brackets names such as Password, and the MySQL form leaves them
                            ' bare.
                            If Not blnIsMySql Then
                                ' The row is stored even when the year check above sent the
                                ' details through CheckOnlineLicense. The block and multi-user
                                ' flags become 1 or 0 from the decrypted license.
                                StrSql = "Insert into [RegistrationDetails]([UserID],[Location],[Password],LicenseComputerName,SiteKeyComputerName,TPCRN,SiteKey,LicenseKey,BlockLicense,IsMultiuser) Values ('" & SqlValue(LicenseUserId) & "','" & SqlValue(LicenseLocation) & "','" & SqlValue(objReg.RespObj.UserPassword) & "','" & SqlValue(ServerMachineName) & "','" & SqlValue(Environment.MachineName) & "','" & SqlValue(LicenseTPCRN) & "','" & SqlValue(strSiteKey) & "','" & SqlValue(objReg.RespObj.EncLicDetail) & "'," & IIf(objLicDetail.IsLicenseBlocked, 1, 0) & "," & IIf(objLicDetail.IsMultiuser, 1, 0) & ")"
                            Else
                                StrSql = "Insert into RegistrationDetails(UserID,Location,Password,LicenseComputerName,SiteKeyComputerName,TPCRN,SiteKey,LicenseKey,BlockLicense,IsMultiuser) Values ('" & SqlValue(LicenseUserId) & "','" & SqlValue(LicenseLocation) & "','" & SqlValue(objReg.RespObj.UserPassword) & "','" & SqlValue(ServerMachineName) & "','" & SqlValue(Environment.MachineName) & "','" & SqlValue(LicenseTPCRN) & "','" & SqlValue(strSiteKey) & "','" & SqlValue(objReg.RespObj.EncLicDetail) & "'," & IIf(objLicDetail.IsLicenseBlocked, 1, 0) & "," & IIf(objLicDetail.IsMultiuser, 1, 0) & ")"
                            End If
                            ' Saving this row means the next start takes the stored-row path
                            ' instead of calling the TPCRN service again.
                            RunSql(StrSql)
                        End If
                    End If
                Else
                    ' Local Client Fetch License from Server
                End If
            End If


        Catch ex As Exception
            ' Any exception in the method lands here, including a Substring on a short year or a
            ' failed decryption. License globals keep whatever values were assigned before the
            ' failure.
            Dim strMsg As String = ex.Message.ToString & " " & ex.StackTrace.ToString
            Dim a As String = "clsLicenseDtls - CheckLicenseFormDB"
            ' Only the fixed context label is passed to LogError. ReportErrors then runs the
            ' shared error reporting.
            LogError(a)
            ReportErrors()
        End Try
    End Sub
#End Region


#Region "CheckOnlineLicense"
    ''' <summary>
    ''' Get license details from server by user credential.
    ''' Update  License detail according server respone License Key.
    ''' </summary>

    Sub CheckOnlineLicense(ByVal strUserID As String, ByVal strPassword As String, ByVal strSiteKey As String, ByVal strLocation As String, ByVal LicenseMachineName As String, ByVal strSiteKeyMachineName As String, Optional ByVal ShowResponse As Boolean = False, Optional IsCloudDB As Boolean = False)
        Try
            ' Sets TLS 1.2 for the whole process before the registration service is contacted.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            If IsCloudDB Then
                ' In cloud mode the caller's key is replaced by a hash of the user ID, so every
                ' machine of that user sends, decrypts with and stores the same key.
                strSiteKey = TPCrypto.GetHashKey(strUserID)
            End If
            StrSql = "Select * from RegistrationDetails"
            ' This snapshot is taken before the service call and decides later between updating
            ' and inserting.
            Dim dt As DataTable = GetTable(StrSql)

            Dim objReg As TxnRespWithObj(Of RegistrationDetails)
            objReg = RegistrationApi.GetLicenseByUserID(strUserID, strPassword, strSiteKey, strLocation, ApiProductName, False, strSiteKeyMachineName)

            If objReg.IsSuccess And Not IsNothing(objReg.RespObj) Then

                LicenseUserId = objReg.RespObj.UserId.ToString
                LicensePWD = objReg.RespObj.UserPassword.ToString
                ' The service's license text is decrypted with this same key, so the key sent in
                ' the request must be the one the text was encrypted under.
                LicenseSiteKey = strSiteKey

                Dim blnLicenseUpdated As Boolean = False
                If Not String.IsNullOrEmpty(objReg.RespObj.EncLicDetail) Then
                    Dim objLicDetail As LicenseDetailsV2 = JsonConvert.DeserializeObject(Of LicenseDetailsV2)(TPCrypto.AesDecryptBase64ToUTF8(objReg.RespObj.EncLicDetail.Substring(3), LicenseSiteKey))
                    LicenseProductName = objLicDetail.PN
                    If objLicDetail.Ver.Length > 5 Then LicenseAY = objLicDetail.Ver.Substring(0, 4)
                    ' The update notice fires whenever the year range changes, including when
                    ' LicenseFY was still empty. For example, "2025-2026" becoming "2026-2027"
                    ' shows A.Y. 2026.
                    If LicenseFY <> objLicDetail.Ver Then blnLicenseUpdated = True
                    LicenseFY = objLicDetail.Ver
                    ' The location from the license replaces the caller's value. The lookup and
                    ' any stored row then use the license's location.
                    strLocation = objLicDetail.LO
                    If objLicDetail.IsLicenseBlocked Then
                        IsLicenseBlocked = True
                    Else
                        IsLicenseBlocked = False
                    End If
                    If objLicDetail.IsMultiuser Then
                        IsLicenseMultiuser = True
                    Else
                        IsLicenseMultiuser = False
                    End If
                    ' Both non-blocked branches give the same type, so only a blocked license ends
                    ' up DEMO_ACTIVE here. For an equal year the first branch applies.
                    If LicenseAY.Substring(0, 4) >= strProductAY And Not IsLicenseBlocked Then
                        If LicenseProductName = "TaxPro IT Platinum" Then
                            LicenseType = License_Type.LIC_W_EFILING
                        Else
                            LicenseType = License_Type.LIC_W_EFILING_GL
                        End If
                    ElseIf LicenseAY.Substring(0, 4) <= strProductAY And Not IsLicenseBlocked Then
                        If LicenseProductName = "TaxPro IT Platinum" Then
                            LicenseType = License_Type.LIC_W_EFILING
                        Else
                            LicenseType = License_Type.LIC_W_EFILING_GL
                        End If
                    Else
                        LicenseType = License_Type.DEMO_ACTIVE
                    End If

                    LicenseSiteKeyComputerName = strSiteKeyMachineName.ToString
                    ' A row matches on user, location and key together. A matching row gets its
                    ' machine names, license text and flags replaced, while its password and TPCRN
                    ' are left as stored.
                    If dt.Select("UserID ='" & LicenseUserId & "' And Location='" & strLocation & "' And SiteKey='" & LicenseSiteKey & "'").Length > 0 Then
                        StrSql = "Update RegistrationDetails Set LicenseComputerName ='" & SqlValue(LicenseMachineName) & "', SiteKeyComputerName='" & SqlValue(strSiteKeyMachineName) & "', LicenseKey='" & SqlValue(objReg.RespObj.EncLicDetail) & "', BlockLicense=" & IIf(objLicDetail.IsLicenseBlocked, 1, 0) & ", IsMultiuser =" & IIf(objLicDetail.IsMultiuser, 1, 0) & " Where UserID ='" & SqlValue(LicenseUserId) & "' And Location='" & SqlValue(strLocation) & "' And SiteKey='" & SqlValue(LicenseSiteKey) & "'"
                    Else
                        ' A new row takes its TPCRN from the global, which holds whatever the last
                        ' legacy read or earlier row set.
                        StrSql = "Insert into RegistrationDetails(UserID,Location,Password,LicenseComputerName,SiteKeyComputerName,TPCRN,SiteKey,LicenseKey,BlockLicense,IsMultiuser) Values ('" & SqlValue(LicenseUserId) & "','" & SqlValue(strLocation) & "','" & SqlValue(objReg.RespObj.UserPassword) & "','" & SqlValue(LicenseMachineName) & "','" & SqlValue(strSiteKeyMachineName) & "','" & SqlValue(LicenseTPCRN) & "','" & SqlValue(strSiteKey) & "','" & SqlValue(objReg.RespObj.EncLicDetail) & "'," & IIf(objLicDetail.IsLicenseBlocked, 1, 0) & "," & IIf(objLicDetail.IsMultiuser, 1, 0) & ")"
                    End If

                    ' The table is written only when the service returned license text. Otherwise
                    ' only the user, password and key globals change.
                    RunSql(StrSql)
                End If

                If blnLicenseUpdated Then
                    ' Shown whenever the year range changed, even when ShowResponse is False.
                    MsgBox("Dear Valued Client Your License Updated for A.Y." & LicenseAY)
                End If
            Else
                ' On a failed lookup the license globals stay as they were, and the error code and
                ' outcome are shown only when asked.
                If ShowResponse Then MsgBox(objReg.ErrorCode & " - " & objReg.TxnOutcome)
            End If

        Catch ex As Exception
            Dim ErrorMsg = ex.Message
            ' Errors are logged with a fixed label in every case, and shown to the user only when
            ' ShowResponse is set.
            If ShowResponse Then MsgBox(ex.Message)
            Dim str As String = "fromRegistrationNew - CheckOnlineLicense()"
            LogError(str)
            ReportErrors()
        End Try
    End Sub
#End Region

#Region "CheckOldLicense"
    ''' <summary>
    ''' Reads the legacy LicenseDetails table, which stores TPCRN and location encrypted, into the
    ''' shared globals. The server name argument is not read here.
    ''' </summary>
    Sub CheckOldLicense(ByVal strSitekeyServerName As String)
        ' Any runtime error jumps to l1, so later assignments are skipped and the globals keep
        ' their earlier values.
        On Error GoTo l1
        StrSql = "Select * from LicenseDetails"
        Dim dt1 As DataTable = GetTable(StrSql)
        If dt1.Rows.Count > 0 Then
            ' Only the first row is read, and DBNull yields "". IIf evaluates both arms, so
            ' DecryptString is also called with a DBNull value, and an error there jumps to l1.
            LicenseTPCRN = IIf(IsDBNull(dt1.Rows(0)("TPCRN")), "", DecryptString(dt1.Rows(0)("TPCRN")))
            LicenseLocation = Trim(IIf(IsDBNull(dt1.Rows(0)("Location")), "", DecryptString(dt1.Rows(0)("Location"))))
        End If
        ' Leaves before the l1 handler, so a successful read logs nothing.
        Exit Sub
l1:
        ' Errors are logged under a fixed label, then passed to the shared ReportErrors routine.
        Dim a As String = "frmRegistration - CheckLicense()"
        LogError(a)
        ReportErrors()
    End Sub
#End Region

    ''' <summary>
    ''' Reports connectivity by opening a stream to a public web page. Any exception, such as DNS,
    ''' timeout or an HTTP error, gives False.
    ''' </summary>
    Function CheckForInternetConnection() As Boolean
        Try
            Using client = New WebClient()
                ' Success only needs the response stream to open. Nothing is read, and both Using
                ' blocks dispose the client and stream on return.
                Using stream = client.OpenRead("http://www.google.com")
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Escapes text placed inside single-quoted SQL literals. Nothing becomes "", and each quote is
    ''' doubled, so "O'Neil" becomes "O''Neil".
    ''' </summary>
    Private Function SqlValue(ByVal value As String) As String
        If value Is Nothing Then Return ""
        ' MySQL treats backslash as an escape inside string literals, so backslashes are doubled
        ' first. For example, C:\a becomes C:\\a. This runs before the quote doubling so that the
        ' added quotes stay intact.
        If blnIsMySql Then value = value.Replace("\", "\\")
        Return value.Replace("'", "''")
    End Function

End Class
