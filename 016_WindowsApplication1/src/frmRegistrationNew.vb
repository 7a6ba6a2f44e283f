' Lets the user view, activate, surrender, import and delete license registrations held in the
' RegistrationDetails table, and lists the stored licenses in a grid. Load fills the text boxes
' from shared license values and captures the server-bound site key; the import handler later
' decrypts a license file with that key. Import and surrender write RegistrationDetails through
' Connect.RunSql, with text values passed through SqlQuote first. loadLicenseProductDetails runs
' only on Load, so rows imported, surrendered or deleted afterwards show in the grid only when the
' form is opened again.
Imports BriteRexModuleNew
Imports System.Data.OleDb
Imports PrideTor
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports System.IO
Imports System.IO.Compression

Public Class frmRegistrationNew
    ''' <summary>
    ''' Set once in Load from LicenseKey.GetServerBoundSiteKey and used as the AES key when an
    ''' imported license file is decrypted.
    ''' </summary>
    Dim strServerBondSiteKey As String
    ''' <summary>
    ''' Initialised when the form object is built, so frmAssesseeIndex.cboAY must already hold at
    ''' least one item or construction throws.
    ''' </summary>
    Dim strProductAY As String = Strings.Left(frmAssesseeIndex.cboAY.Items(0).ToString, 4)

    Private Shared m_FormDefInstance As frmRegistrationNew
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns the one shared form, building a new one on first use or after the previous one was
    ''' disposed.
    ''' </summary>
    Public Shared Property DefInstance() As frmRegistrationNew
        Get
            If m_FormDefInstance Is Nothing OrElse m_FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True

                m_FormDefInstance = New frmRegistrationNew
                m_InitializingDefInstance = False
            End If
            Return m_FormDefInstance
        End Get
        Set(ByVal Value As frmRegistrationNew)
            m_FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' The site key text box calls GetServerBoundSiteKey a second time instead of reusing
    ''' strServerBondSiteKey. The server name comes from the ServerPCName setting when it exists, or
    ''' else from the upper-cased local computer name. GroupBox2 is moved and sized to cover
    ''' GroupBox3.
    ''' </summary>
    Private Sub frmRegistrationNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        TextBackColor(Panel1)
        TextBackColor(GroupBox1)
        TextBackColor(GroupBox2)
        TextBackColor(Me)
        txtLicenseComputer.Text = Environment.MachineName
        strServerBondSiteKey = LicenseKey.GetServerBoundSiteKey()
        txtRegisteredUserID.Text = LicenseUserId
        txtTPCRN.Text = LicenseTPCRN
        txtRegisteredSiteKey.Text = LicenseSiteKey
        txtLicenseProductName.Text = LicenseProductName
        txtLicenseAY.Text = LicenseFY
        txtLicenseLocation.Text = LicenseLocation
        If dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then
            txtServerPCName.Text = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0)("KeyValue")
        Else
            txtServerPCName.Text = UCase(SystemInformation.ComputerName)
        End If
        txtLocation.Text = LicenseLocation
        txtSiteKey.Text = LicenseKey.GetServerBoundSiteKey()
        txtPassword.Text = LicensePWD
        GroupBox2.Location = GroupBox3.Location
        GroupBox2.Size = GroupBox3.Size

        loadLicenseProductDetails()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' blOpenForm is True only when the ServerType option exists and equals "CloudServer". If the
    ''' option is absent or holds any other value, it is False.
    ''' </summary>
    Private Sub btnActivateLicense_Click(sender As Object, e As EventArgs) Handles btnActivateLicense.Click
        Dim blOpenForm As Boolean
        If Not dtOption.Select("KeyName ='ServerType'").Length > 0 Then
            blOpenForm = False
        Else
            If dtOption.Select("KeyName = 'ServerType'")(0)("KeyValue").ToString = "CloudServer" Then
                blOpenForm = True
            Else
                blOpenForm = False
            End If
        End If
        Dim obj As New clsLicenseDtls
        obj.CheckOnlineLicense(txtRegisteredUserID.Text, txtPassword.Text, txtSiteKey.Text, txtLocation.Text, txtServerPCName.Text, txtLicenseComputer.Text, True, blOpenForm)
    End Sub

    ''' <summary>
    ''' An empty password stops here, and the cursor is reset before the early exit. A successful
    ''' API call deletes only the local row matching the UserID, Location and SiteKey triple. A
    ''' failed call shows the error code and outcome, and leaves the table unchanged.
    ''' </summary>
    Private Sub btnSurrenderLicense_Click(sender As Object, e As EventArgs) Handles btnSurrenderLicense.Click
        Cursor = Cursors.WaitCursor

        Try
            If String.IsNullOrEmpty(txtPassword.Text) Then
                MsgBox("Please enter valid password") : Cursor = Cursors.Default : Exit Sub
            End If

            Dim surrenderResp As TxnResp = RegistrationApi.SurrenderLicense(txtRegisteredUserID.Text, txtPassword.Text, ApiProductName, txtRegisteredSiteKey.Text, txtLicenseLocation.Text)

            If surrenderResp.isSuccess = True Then
                StrSql = "Delete From RegistrationDetails Where UserID='" & SqlQuote(txtRegisteredUserID.Text) & "' And Location ='" & SqlQuote(txtLicenseLocation.Text) & "' And SiteKey ='" & SqlQuote(txtRegisteredSiteKey.Text) & "'"

                Connect.RunSql(StrSql)

                ShowMessage("License Surrendered Successfully")
            Else
                MsgBox(surrenderResp.ErrorCode & " - " & surrenderResp.txnOutCome)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Cursor = Cursors.Default
    End Sub

    Private Sub btnResetPassword_Click(sender As Object, e As EventArgs) Handles btnResetPassword.Click
        System.Diagnostics.Process.Start("https://crm.vendor.example/CRM/CrmResetPassword?UserID=" & txtRegisteredUserID.Text)
    End Sub

    ''' <summary>
    ''' dtEvents is read before the file dialog opens so the existing rows can be checked later
    ''' without another query. Cancelling the dialog restores the cursor and exits. An exception
    ''' anywhere in the handler is shown by ShowErrorMessage, and the cursor is then reset after the
    ''' Try block.
    ''' </summary>
    Private Sub btnImportLicense_Click(sender As Object, e As EventArgs) Handles btnImportLicense.Click
        Try
            Dim strServerPCName As String
            If dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then
                strServerPCName = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0)("KeyValue")
            Else
                strServerPCName = UCase(SystemInformation.ComputerName)
            End If
            Me.Cursor = Cursors.WaitCursor
            StrSql = "Select * from RegistrationDetails"
            Dim dtEvents As DataTable = Connect.GetTable(StrSql)
            Dim dlg = New OpenFileDialog
            dlg.Filter = "All Files (*.json)|*.json"
            If dlg.ShowDialog = DialogResult.Cancel Then Me.Cursor = Cursors.Default : Exit Sub

            Dim regDetail As New RegistrationDetails
            regDetail = Newtonsoft.Json.JsonConvert.DeserializeObject(Of RegistrationDetails)(System.IO.File.ReadAllText(dlg.FileName))

            If Not IsNothing(regDetail) AndAlso regDetail.EncLicDetail <> "" Then
                Dim strLicenseSiteKey As String
                strLicenseSiteKey = strServerBondSiteKey
                ' The first three characters of EncLicDetail are skipped before the Base64 text is
                ' decrypted with the site key taken in Load. A file made for another machine's key
                ' therefore fails here and lands in the Catch.
                Dim licDetail As LicenseDetailsV2 = Newtonsoft.Json.JsonConvert.DeserializeObject(Of LicenseDetailsV2)(TPCrypto.AesDecryptBase64ToUTF8(regDetail.EncLicDetail.Substring(3), strLicenseSiteKey))
                Dim blnChangeFY As Boolean = False
                If Not IsNothing(licDetail) Then
                    txtRegisteredUserID.Text = regDetail.UserId
                    LicenseUserId = regDetail.UserId
                    txtRegisteredSiteKey.Text = strLicenseSiteKey
                    txtTPCRN.Text = LicenseTPCRN
                    LicenseSiteKey = txtRegisteredSiteKey.Text

                    txtLicenseProductName.Text = licDetail.PN
                    txtLicenseAY.Text = licDetail.Ver
                    ' LicenseAY is updated only when Ver is longer than five characters. A shorter
                    ' Ver keeps the previous LicenseAY.
                    If licDetail.Ver.Length > 5 Then LicenseAY = licDetail.Ver.Substring(0, 4)
                    If Not LicenseFY = licDetail.Ver Then blnChangeFY = True
                    LicenseFY = licDetail.Ver

                    txtLicenseLocation.Text = licDetail.LO
                    LicenseLocation = licDetail.LO

                    If licDetail.IsLicenseBlocked = True Then
                        chkIsLicenseBlocked.Checked = True
                        IsLicenseBlocked = True
                    Else
                        chkIsLicenseBlocked.Checked = False
                        IsLicenseBlocked = False
                    End If

                    If licDetail.IsMultiuser = True Then
                        chkMultiuser.Checked = True
                    Else
                        chkMultiuser.Checked = False
                    End If

                    ' A license counts as Active when it is not blocked and its four-digit year is
                    ' either not older than strAY's year or exactly one year older. For example,
                    ' with strAY "2024-25" and Ver "2023-24", "2023" >= "2024" fails.
                    ' Val("2024-25") gives 2024, minus 1 is "2023", which matches, so the status
                    ' becomes Active. Any other case falls to Demo.
                    If txtLicenseAY.Text.Substring(0, 4) >= strAY.Substring(0, 4) And IsLicenseBlocked = False Then
                        txtLicenseStatus.Text = "Active"
                        ' A single product name selects LIC_W_EFILING. Every other product name
                        ' selects LIC_W_EFILING_GL.
                        If txtLicenseProductName.Text = "TaxPro IT Platinum" Then
                            LicenseType = BriteRexMain.License_Type.LIC_W_EFILING
                        Else
                            LicenseType = BriteRexMain.License_Type.LIC_W_EFILING_GL
                        End If
                    ElseIf txtLicenseAY.Text.Substring(0, 4) = CStr(Val(strAY) - 1) And IsLicenseBlocked = False Then
                        txtLicenseStatus.Text = "Active"
                        If txtLicenseProductName.Text = "TaxPro IT Platinum" Then
                            LicenseType = BriteRexMain.License_Type.LIC_W_EFILING
                        Else
                            LicenseType = BriteRexMain.License_Type.LIC_W_EFILING_GL
                        End If
                    Else
                        txtLicenseStatus.Text = "Demo"
                        LicenseType = BriteRexMain.License_Type.DEMO_ACTIVE
                    End If
                    txtServerPCName.Text = strServerPCName
                    txtLicenseComputer.Text = Environment.MachineName
                    LicenseSiteKeyComputerName = Environment.MachineName
                    txtSiteKey.Text = strLicenseSiteKey
                    txtLocation.Text = licDetail.LO
                    ' Does an update or an insert keyed on UserID, Location and SiteKey, so
                    ' importing the same file twice updates the existing row instead of adding a
                    ' second one. The password is written only on insert, and an update leaves the
                    ' stored password as it was.
                    If dtEvents.Select("UserID ='" & SqlQuote(txtRegisteredUserID.Text) & "' And Location='" & SqlQuote(LicenseLocation) & "' And SiteKey='" & SqlQuote(LicenseSiteKey) & "'").Length > 0 Then
                        StrSql = "Update RegistrationDetails Set LicenseComputerName ='" & SqlQuote(strServerPCName) & "', SiteKeyComputerName='" & Environment.MachineName & "', LicenseKey='" & SqlQuote(regDetail.EncLicDetail) & "', BlockLicense=" & IIf(licDetail.IsLicenseBlocked, 1, 0) & ", IsMultiuser =" & IIf(licDetail.IsMultiuser, 1, 0) & " Where UserID ='" & SqlQuote(txtRegisteredUserID.Text) & "' And Location='" & SqlQuote(LicenseLocation) & "' And SiteKey='" & SqlQuote(LicenseSiteKey) & "'"
                    Else
                        StrSql = "Insert into RegistrationDetails(UserID,Location,Password,LicenseComputerName,SiteKeyComputerName,TPCRN,SiteKey,LicenseKey,BlockLicense,IsMultiuser) Values ('" & SqlQuote(txtRegisteredUserID.Text) & "','" & SqlQuote(LicenseLocation) & "','" & SqlQuote(txtPassword.Text) & "','" & SqlQuote(strServerPCName) & "','" & Environment.MachineName & "','" & SqlQuote(LicenseTPCRN) & "','" & SqlQuote(strLicenseSiteKey) & "','" & SqlQuote(regDetail.EncLicDetail) & "'," & IIf(licDetail.IsLicenseBlocked, 1, 0) & "," & IIf(licDetail.IsMultiuser, 1, 0) & ")"
                    End If

                    Connect.RunSql(StrSql)

                    Me.Cursor = Cursors.WaitCursor
                    MsgBox("License File Imported Successfully")
                End If
            End If

        Catch ex As Exception
            ShowErrorMessage(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal. For example,
    ''' it's becomes it''s.
    ''' </summary>
    Private Function SqlQuote(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Each row is decrypted with its own stored SiteKey. A row whose key does not match, or whose
    ''' LicenseKey is shorter than three characters, throws, and this method has no Catch of its
    ''' own.
    ''' </summary>
    Private Sub loadLicenseProductDetails()
        StrSql = "Select * from RegistrationDetails"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim dr As DataRow
        For i As Int16 = 0 To dt.Rows.Count - 1
            dr = dt.Rows(i)

            Dim licDetail As LicenseDetailsV2 = Newtonsoft.Json.JsonConvert.DeserializeObject(Of LicenseDetailsV2)(TPCrypto.AesDecryptBase64ToUTF8(dr("LicenseKey").ToString.Substring(3), dr("SiteKey").ToString))

            ' The sheet grows by one row whenever i reaches the last row, which keeps one spare
            ' row at the end. For example, with RowCount 2, i=0 fits, while at i=1 the test 1 < 1
            ' fails and RowCount becomes 3.
            If Not i < sprLicenseProduct_Sheet1.RowCount - 1 Then
                sprLicenseProduct_Sheet1.RowCount += 1
            End If
            sprLicenseProduct_Sheet1.Cells(i, 0).Text = dt.Rows(i)("UserID").ToString
            sprLicenseProduct_Sheet1.Cells(i, 1).Text = licDetail.LO 'locations
            sprLicenseProduct_Sheet1.Cells(i, 2).Text = licDetail.PN 'productname
            ' Every row shows the same shared LicenseSiteKeyComputerName, not a value taken from
            ' that row.
            sprLicenseProduct_Sheet1.Cells(i, 3).Text = LicenseSiteKeyComputerName
            ' Only "Yes" is written. The multiuser and blocked cells are left blank when the flag
            ' is False.
            If licDetail.IsMultiuser = True Then
                sprLicenseProduct_Sheet1.Cells(i, 4).Text = "Yes"
            End If
            If licDetail.IsLicenseBlocked = True Then
                sprLicenseProduct_Sheet1.Cells(i, 5).Text = "Yes"
            End If
        Next
    End Sub
    ''' <summary>
    ''' After confirmation, deletes every row of RegistrationDetails and LicenseDetails, not only
    ''' the selected license. Setting RowCount to 0 and then 2 clears the old cells and leaves two
    ''' empty rows.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If ShowDialogMSG("Are you sure want to delete License detsils.") = DialogResult.Yes Then
            StrSql = "Delete from RegistrationDetails"
            Connect.RunSql(StrSql)
            StrSql = "Delete from LicenseDetails"
            Connect.RunSql(StrSql)

            ShowMessage("Data Deleted Successful..")
            sprLicenseProduct_Sheet1.RowCount = 0
            sprLicenseProduct_Sheet1.RowCount = 2

        End If
    End Sub

    Private Sub chkShowPwd_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowPwd.CheckedChanged
        If chkShowPwd.Checked = True Then
            ' An empty PasswordChar shows the password as plain text, while "*" masks it again.
            txtPassword.PasswordChar = ""
        Else
            txtPassword.PasswordChar = "*"
        End If
    End Sub

    Private Sub btnFreeLicense_Click(sender As Object, e As EventArgs)
    End Sub
End Class
