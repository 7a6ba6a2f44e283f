''' <summary>
''' Shows product, license, version and storage details and gives shortcuts to folders, web pages
''' and related forms. Load fills every label once: the title and licence year depend on
''' LicenseType, the program version comes from the executing assembly, and the data folder is
''' queried from SQL Server or MySQL depending on blnIsMySql. The click handlers then act on what
''' Load put on screen, opening Explorer on the path a label shows or starting a link. Hover and
''' leave events on the buttons all pass the sender to MouseHoverEvent or MouseLeaveEvent.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub lnklabSupportEmail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Hands the link's LinkData to Process.Start, so it opens with whatever program the shell
        ' associates with that value.
        Process.Start(e.Link.LinkData)
    End Sub
    Private Sub butBrowseProgramPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens Explorer, maximized and focused, on the folder in labAppPath, which Load fills
        ' with Application.StartupPath.
        Shell("EXPLORER.EXE " & labAppPath.Text, vbMaximizedFocus)
    End Sub
    Private Sub frmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' This only fires for Escape pressed inside a child control because Load sets KeyPreview
        ' to True.
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ver_major As String
        Dim ver_minor As String
        Dim ver_revision As String
        TextBackColor(Panel1)
        Me.KeyPreview = True
        ' The buttons get the same call their MouseLeave handlers make, so they start in the state
        ' they return to after a hover.
        MouseLeaveEvent(btnClose)

        MouseLeaveEvent(btnProductActivation)
        Me.Text = "About " & Application.ProductName

        ver_major = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major().ToString()
        ver_minor = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor().ToString()
        ver_revision = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Revision().ToString()

        lblTPCRN.Text = LicenseUserId
        lblSiteKey.Text = LicenseSiteKey
        labTitle.Text = Application.ProductName
        ' Any LicenseType not listed here leaves the title as the bare product name.
        Select Case LicenseType
            Case License_Type.DEMO_ACTIVE
                labTitle.Text = labTitle.Text & " (A.Y. 2023-24) -  Demo Version (Platinum)"
            Case License_Type.DEMO_EXPIRED
                labTitle.Text = labTitle.Text & " (A.Y. 2023-24)"
            Case License_Type.LIC_W_EFILING
                labTitle.Text = labTitle.Text & " (A.Y. 2023-24) -  With e-Filing (Platinum)"
            Case License_Type.LIC_WO_EFILING
                labTitle.Text = labTitle.Text & " (A.Y. 2023-24) -  Without e-Filing (Platinum)"
            Case License_Type.LIC_W_EFILING_GL
                labTitle.Text = labTitle.Text & " (A.Y. 2023-24) - With e-Filing (Gold)"
            Case License_Type.LIC_WO_EFILING_GL
                labTitle.Text = labTitle.Text & " (A.Y. 2023-24) -  Without e-Filing (Gold)"

        End Select
        ' Only the four licensed types show a year range computed from LicenseAY. Both demo states
        ' fall to the fixed text below.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.LIC_W_EFILING_GL Or LicenseType = License_Type.LIC_WO_EFILING_GL Then
            ' Because & binds more loosely than +, Val(LicenseAY) + 1 is computed first. For
            ' example, LicenseAY "2023" gives "A. Y. 2023-2024".
            lblLicenseFY.Text = "A. Y. " & LicenseAY & "-" & Val(LicenseAY) + 1
        Else
            lblLicenseFY.Text = "License Upto AY 2020-21"
        End If
        ' In Visual Basic an empty string compares equal to Nothing. The label therefore keeps its
        ' designer text unless a non-empty path is set.
        If strSharedFolderPath <> Nothing Then
            lblSharedFolder.Text = strSharedFolderPath.ToString
        End If
        lblProgramVersion.Text = ver_major & "." & ver_minor & "." & ver_revision
        labAppPath.Text = Application.StartupPath
        labDescription.Text = "  " & Application.ProductName & " is developed and distributed by" & vbCrLf & "  Example Software Systems Pvt. Ltd." & vbCrLf & "  Example House, Near City Park, " & vbCrLf & "  Main Road, SAMPLE CITY - 000000" & vbCrLf & "  Ph: (000) 0000000 (100 lines)" & vbCrLf & "  support@vendor.example / sales@vendor.example   " & vbCrLf & "  All rights are reserved."


        If blnIsMySql = False Then
            ' sys.database_files lists the files of the database the connection is using. The
            ' reader below takes only its first row.
            StrSql = "SELECT physical_Name FROM sys.database_files"
            Dim DatabaseFolder As SqlClient.SqlDataReader
            DatabaseFolder = Connect.GetReader(StrSql)
            ' With no rows, lblDBPath keeps its designer text, and the Replace below then works on
            ' that text.
            If DatabaseFolder.HasRows Then
                DatabaseFolder.Read()
                lblDBPath.Text = DatabaseFolder("physical_Name").ToString()
            End If
            DatabaseFolder.Close()
            ' Only the first data file's path is read. Cutting "\BriteRex.mdf" leaves its folder;
            ' any other file name keeps the full path.
            lblDBPath.Text = Replace(lblDBPath.Text, "\BriteRex.mdf", "")
        Else
            ' @@datadir returns the MySQL server's data directory. It is aliased to physical_Name
            ' so this branch reads the same column name as the SQL Server one.
            StrSql = "select @@datadir as physical_Name;"
            Dim DatabaseFolder As MySql.Data.MySqlClient.MySqlDataReader
            DatabaseFolder = Connect.GetReaderMysql(StrSql)
            If DatabaseFolder.HasRows Then
                DatabaseFolder.Read()
                lblDBPath.Text = DatabaseFolder("physical_Name").ToString()
            End If
            DatabaseFolder.Close()
        End If

        ' On a client install the label is made visible even if no ServerPCName row exists. Only
        ' the first matching row's KeyValue is shown.
        If blnClient = True Then
            lblDataBaseName.Visible = True
            If dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then
                lblDataBaseName.Text = "Server PC              :" & dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0).Item("KeyValue").ToString
            End If

        End If

    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub
    Private Sub btnProductActivation_Click(sender As Object, e As EventArgs) Handles btnProductActivation.Click
        ' Shows the default instance without blocking; BringToFront keeps it above this form when
        ' it was already open.
        frmRegistrationNew.Show()
        frmRegistrationNew.BringToFront()
    End Sub

    Private Sub lblWebsite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblWebsite.LinkClicked
        Dim targetURL As String
        targetURL = "https://products.vendor.example/product-updates/"
        System.Diagnostics.Process.Start(targetURL)
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)



    End Sub

    Private Sub btnLicenseDetails_MouseHover(sender As Object, e As EventArgs)
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnProductActivation_MouseHover(sender As Object, e As EventArgs) Handles btnProductActivation.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnProductActivation_MouseLeave(sender As Object, e As EventArgs) Handles btnProductActivation.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnLicenseDetails_MouseLeave(sender As Object, e As EventArgs)
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        ' Passing the folder as a separate argument lets Process.Start start Explorer without
        ' building a command line.
        System.Diagnostics.Process.Start("explorer.exe", labAppPath.Text)
    End Sub

    Private Sub labAppPath_Click(sender As Object, e As EventArgs) Handles labAppPath.Click
        Shell("EXPLORER.EXE " & labAppPath.Text, vbMaximizedFocus)
    End Sub

    Private Sub lblDBPath_Click(sender As Object, e As EventArgs) Handles lblDBPath.Click
        ' Explorer opens on whatever lblDBPath holds after Load. This is a folder for MySQL, or
        ' for SQL Server when the file name matched the Replace.
        Shell("EXPLORER.EXE " & lblDBPath.Text, vbMaximizedFocus)
    End Sub

    Private Sub lnlDownloadUpdates_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnlDownloadUpdates.LinkClicked
        ' With On Error Resume Next, a failed Shell call is ignored and the click simply does
        ' nothing.
        On Error Resume Next
        ' The URL is given to explorer, which passes it on to the system's handler for web
        ' addresses.
        Shell("explorer https://downloads.vendor.example/downloads/TaxPro%20IT%202023.rar", vbNormalFocus)

    End Sub

    Private Sub lblSharedFolder_Click(sender As Object, e As EventArgs) Handles lblSharedFolder.Click
        Shell("EXPLORER.EXE " & lblSharedFolder.Text, vbMaximizedFocus)
    End Sub

    Private Sub lnkUpdate_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkUpdate.LinkClicked
        On Error Resume Next
        ' Errors are suppressed here in the same way as in the other download link.
        Shell("explorer https://downloads.vendor.example/Updates/BriteRexUpdate.zip", vbNormalFocus)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

    End Sub

    Private Sub lblRenewal_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblRenewal.LinkClicked
        ' Shows the default renewal form without blocking and brings it in front of this one.
        frmRenewalDetails.Show()
        frmRenewalDetails.BringToFront()
    End Sub

    Private Sub lnkLogin_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkLogin.LinkClicked
        Dim objQuickLink As New QuickLinkUtility
        objQuickLink.QuicklinsWithoughtLogin("CRMMyaccLogin", "Chrome", "")

    End Sub

End Class
