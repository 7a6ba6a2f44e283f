' Handles part of the application settings form: free product registration with OTP verification,
' MySQL connection setup and testing, and a few database maintenance buttons. Registration checks
' the mobile number and e-mail, posts a JSON request to the registration API with RestSharp, and,
' on success, saves encrypted settings through BriteRexMain and closes the form. The MySQL fields
' rebuild a connection string on every edit, and that string is what the test button opens. The
' form shares state with BriteRexMain through module-level values such as blnProductRegistered,
' strDBname and blnSuccess.
Imports System.Text.RegularExpressions
Imports System.Net
Imports Newtonsoft.Json
Imports PrideTor
Imports RestSharp
Imports WindowsApplication1.BriteRexMain
Imports System.ServiceProcess
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmApplicationSetting
    Inherits System.Windows.Forms.Form

#Region "All Free Registration Event"

    Private Sub btnVerifyOTP_Click(sender As Object, e As EventArgs) Handles btnVerifyOTP.Click
        Try
            '=================================
            'User Input Validation
            '=================================
            Dim m As Match = Regex.Match(mskMobileNo.Text, "[6-9]{1}[0-9]{9}")
            If m.Success = False Then
                txtLog.Text = "Error : Please Provide Valid Mobile No."
                Exit Sub
            End If

            Dim m1 As Match = Regex.Match(txtEmail.Text, "([\.a-zA-Z0-9_\-])+@([a-zA-Z0-9_\-])+(([a-zA-Z0-9_\-])*\.([a-zA-Z0-9_\-])+)+")
            If m1.Success = False Then
                txtLog.Text = "Error : Please Provide Valid e-Mail ID."
                Exit Sub
            End If

            'Create RegisterProduct Request
            Dim objRegisterProduct As New RegisterProduct
            objRegisterProduct.UserID = txtEmail.Text
            objRegisterProduct.Password = txtClientPassword.Text
            objRegisterProduct.ClientName = txtClientName.Text
            objRegisterProduct.City = txtClientCity.Text
            objRegisterProduct.StateName = cboState.Text
            ' The site key ties the registration to this installation, and the machine name is
            ' sent with it.
            objRegisterProduct.SiteKey = LicenseKey.GetServerBoundSiteKey()
            objRegisterProduct.MachineName = Environment.MachineName
            objRegisterProduct.OTP = txtOTP.Text
            objRegisterProduct.MobileNo = mskMobileNo.Text
            objRegisterProduct.ProductCode = "TPITGL"

            ' The OTP is kept in memory and saved encrypted before the request is sent, so it
            ' stays stored even when registration fails.
            BriteRexMain.strLastOTPReceived = txtOTP.Text
            BriteRexMain.AddUpdateApplicationSetting("LastOTPReceived", BriteRexMain.EncryptString(txtOTP.Text))

            ' ServicePointManager is shared across the whole process, so this callback also
            ' applies to every later HTTPS call the application makes.
            System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf AcceptAllCertifications)

            Dim strReqAPI As String = RegAPIBaseUrl + "/API/ProductRegistration/RegisterFreeProduct"
            Dim client As New RestClient(strReqAPI)
            Dim request As New RestRequest(Method.POST)
            request.AddHeader("content-type", "application/json; charset=utf-8")
            request.RequestFormat = DataFormat.Json
            request.AddBody(objRegisterProduct)
            Dim response As IRestResponse = client.Execute(request)
            ' Only a 200 response is parsed. Any other status leaves txtLog as it was and shows no
            ' message.
            If response.StatusCode = HttpStatusCode.OK Then
                Dim objRegisterProductResp As RegisterProductResp = JsonConvert.DeserializeObject(Of RegisterProductResp)(response.Content)
                If objRegisterProductResp.IsSuccess = True Then
                    txtLog.Text = objRegisterProductResp.ResponseMsg

                    ' On success the mobile number, e-mail, the "Yes" flag and the OTP are each
                    ' saved encrypted, and the in-memory copies are updated before the form
                    ' closes.
                    blnProductRegistered = True
                    BriteRexMain.AddUpdateApplicationSetting("RegisteredMobileNo", BriteRexMain.EncryptString(mskMobileNo.Text))
                    BriteRexMain.strRegisteredMobileNo = mskMobileNo.Text

                    BriteRexMain.AddUpdateApplicationSetting("RegisterEmailID", BriteRexMain.EncryptString(txtEmail.Text))
                    BriteRexMain.AddUpdateApplicationSetting("Flag", BriteRexMain.EncryptString("Yes"))
                    BriteRexMain.AddUpdateApplicationSetting("LastOTPReceived", BriteRexMain.EncryptString(BriteRexMain.strLastOTPReceived))
                    BriteRexMain.ShowMessage("Product Registered Successfully. OTP Verified")
                    Me.Close()
                Else
                    txtLog.Text = objRegisterProductResp.ResponseMsg
                End If
            End If
        Catch ex As Exception
            BriteRexMain.ShowErrorMessage(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Whatever its name suggests, this accepts a certificate only when the TLS checks report no
    ''' policy errors, which matches the default validation outcome.
    ''' </summary>
    Public Function AcceptAllCertifications(sender As Object, certification As System.Security.Cryptography.X509Certificates.X509Certificate, chain As System.Security.Cryptography.X509Certificates.X509Chain, sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function

    ''' <summary>
    ''' Marks the product as registered without contacting the API and hides the free-registration
    ''' panel. When no registration connection string is configured yet, it runs the new-user
    ''' handler as well.
    ''' </summary>
    Private Sub btnExistingUser_Click(sender As Object, e As EventArgs) Handles btnExistingUser.Click
        blnProductRegistered = True
        grbFreeRegistration.Visible = False
        If BriteRexMain.strRegConnectionString = "" Then
            btnNewUser_Click(sender, e)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Only the unchecked state has an effect: it sets the shared database name to "BriteRex".
    ''' </summary>
    Private Sub chkCloudServer_CheckedChanged(sender As Object, e As EventArgs) Handles chkCloudServer.CheckedChanged
        If chkCloudServer.Checked = True Then

        Else
            strDBname = "BriteRex"
        End If
    End Sub

    Private Sub btnRepairDataBase_MouseHover(sender As Object, e As EventArgs) Handles btnRepairDataBase.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnRepairDataBase_MouseLeave(sender As Object, e As EventArgs) Handles btnRepairDataBase.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPatch_MouseHover(sender As Object, e As EventArgs) Handles btnPatch.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPatch_MouseLeave(sender As Object, e As EventArgs) Handles btnPatch.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub chkMySql_CheckedChanged(sender As Object, e As EventArgs) Handles chkMySql.CheckedChanged
        ' Checking the box shows the MySQL panel and moves it to the top-left of its container. An
        ' empty host box gets a default address filled in.
        If chkMySql.Checked = True Then
            grpMySql.Visible = True
            grpMySql.Location = New Point(9, 19)
            grpMySql.Size = New Point(754, 422)
            If txtMySQLHost.Text = "" Then
                txtMySQLHost.Text = "203.0.113.10"
            End If
        Else
            grpMySql.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all five MySQL boxes, so any edit rebuilds the string. With host h, user
    ''' u, password p, port 3306 and no database name, the result is
    ''' "Server=h;Uid=u;Pwd=p;Port=3306".
    ''' </summary>
    Private Sub txtMySQLHost_TextChanged(sender As Object, e As EventArgs) Handles txtMySQLHost.TextChanged, txtMySQLUserID.TextChanged, txtMySQLPwd.TextChanged, txtMySQLPort.TextChanged, txtMySQLDBName.TextChanged
        If Not txtMySQLDBName.Text = "" Then
            txtMySQLConString.Text = "Server=" & txtMySQLHost.Text & ";Database=" & txtMySQLDBName.Text & ";Uid=" & txtMySQLUserID.Text & ";Pwd=" & txtMySQLPwd.Text & ";Port=" & txtMySQLPort.Text
        Else
            txtMySQLConString.Text = "Server=" & txtMySQLHost.Text & ";Uid=" & txtMySQLUserID.Text & ";Pwd=" & txtMySQLPwd.Text & ";Port=" & txtMySQLPort.Text
        End If
    End Sub

    Private Sub btnTestConnectionMySql_Click(sender As Object, e As EventArgs) Handles btnTestConnectionMySql.Click

        ' A failure in Open or in any later line jumps to L1. There blnSuccess is set to False, a
        ' generic message is shown, and Resume L0 exits the sub.
        On Error GoTo L1
        Dim strconstring As String = txtMySQLConString.Text
        Dim con As MySqlConnection = New MySqlConnection(strconstring)

        con.Open()

        If con.State = ConnectionState.Open Then
            ShowMessage("Database connection succeeded..")
            blnSuccess = True
        Else
            BriteRexMain.ShowMessage("Database Connection fail")
            blnSuccess = False
        End If

        ' The server version is read from the open connection and kept in strSQLServerVerion for
        ' use elsewhere.
        strSQLServerVerion = con.ServerVersion.ToString()

L0:
        Exit Sub
L1:
        blnSuccess = False
        BriteRexMain.ShowMessage("Test Connection failed.")
        Resume L0
    End Sub
    Private Sub chkpwd_CheckedChanged(sender As Object, e As EventArgs) Handles chkpwd.CheckedChanged
        If chkpwd.Checked = True Then
            txtpwd.Visible = True
        Else
            txtpwd.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter with the fixed passphrase clears the password mask on the five MySQL boxes so
    ''' their values become visible. Any other entry leaves them masked.
    ''' </summary>
    Private Sub txtpwd_KeyDown(sender As Object, e As KeyEventArgs) Handles txtpwd.KeyDown
        If e.KeyCode = Keys.Enter Then

            If txtpwd.Text = "TaxPro#" Then
                txtMySQLConString.PasswordChar = ""
                txtMySQLHost.PasswordChar = ""
                txtMySQLUserID.PasswordChar = ""
                txtMySQLPwd.PasswordChar = ""
                txtMySQLPort.PasswordChar = ""
            End If
            txtpwd.Visible = False
            ' Unchecking the box fires chkpwd_CheckedChanged, which hides txtpwd again, so the
            ' passphrase box closes either way.
            chkpwd.Checked = False
        End If
    End Sub
    Private Sub btnMySQLOk_Click(sender As Object, e As EventArgs) Handles btnMySQLOk.Click
        ' Passes Nothing as both sender and event arguments, so btnOk_Click must not depend on
        ' them.
        Call btnOk_Click(Nothing, Nothing)


    End Sub

    Private Sub btnCreateDatabaseMySql_Click(sender As Object, e As EventArgs) Handles btnCreateDatabaseMySql.Click
        Dim objMySql As New clsMySqlDB
        ' Runs the MySqlPatch routine of clsMySqlDB. The success message is shown once that call
        ' returns without throwing.
        objMySql.MySqlPatch()
        ShowMessage("Database updated Successfully...")
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnSingleUser.Click
        ' Doubling any "]" keeps the name valid inside the bracketed identifier. For example, a]b
        ' becomes [a]]b]. NO_WAIT makes SQL Server fail the change at once instead of waiting for
        ' other sessions.
        StrSql = "ALTER DATABASE [" & Replace(strDBname, "]", "]]") & "] SET MULTI_USER WITH NO_WAIT;"
        Connect.RunSql(StrSql)
        ShowMessage("Database set multiuser successfully..")

    End Sub


End Class
