' Acts as the MDI host. It reads its start-up arguments, loads connection settings from an XML
' file next to the executable, connects, picks a folder for saved files, then opens one child
' return form. Load stores arguments 1 to 5 in shared variables and derives the financial year. It
' fills the connection fields from the settings dataset before makeConnection runs.
' GetSharedFolderPath must come after the connection because it queries ITOptions through
' GetTable. OpenReturnForm chooses a form from the return name and the assessment-year string, and
' the menu handler reuses it.
Imports System.IO


Public Class frmMain
    Dim lblMessageLocation As Double = 5
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Left to the form's width starts the message label just past the right edge.
        Me.lblMessage.Left = Me.Width

        ' GetCommandLineArgs puts the executable path at index 0, so the caller's values start at
        ' index 1, and indexes up to 5 are read here and below.
        Dim args As String() = Environment.GetCommandLineArgs()
        strAY = args(1).ToString()
        intAssesseeNo = args(2).ToString()
        software = args(3).ToString()
        LicenseType = UCase(args(5).ToString())
        Dim strYear As String
        strYear = Microsoft.VisualBasic.Left(strAY, 4)
        ' Example: strAY "2017-18" gives strYear "2017", then 2017 - 1 = 2016, so strFY becomes
        ' "2016-17".
        strFY = (Convert.ToDouble(strYear) - 1).ToString() + "-" + Microsoft.VisualBasic.Right(strYear, 2)

        Dim strPCName As String

        ' Tables(0) below assumes the dataset holds at least one table, which normally comes from
        ' this file.
        If Dir(Application.StartupPath & "\ApplicationSetting.xml") <> "" Then
            Dim strPath As String
            strPath = Application.StartupPath & "\ApplicationSetting.xml"
            dsApplicationSetting.ReadXml(strPath)
        End If

        Dim vat As String
        ' Each setting is a KeyName/KeyValue row, and every lookup takes the first matching row.
        ' Only an exact "MySQL" switches to the MySQL branch; any other value keeps the SQL Server
        ' path.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DbType'").Length > 0 Then
            vat = dsApplicationSetting.Tables(0).Select("KeyName ='DbType'")(0).Item("KeyValue")
            If vat = "MySQL" Then
                blnIsMySql = True
            End If
        End If

        If Not blnIsMySql Then
            If dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'").Length > 0 Then
                strRegConnectionString = dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'")(0).Item("KeyValue")

            End If
        Else
            If dsApplicationSetting.Tables(0).Select("KeyName ='MYSQLConnectionString'").Length > 0 Then
                strRegConnectionString = dsApplicationSetting.Tables(0).Select("KeyName ='MYSQLConnectionString'")(0).Item("KeyValue")
                ' Finding a MySQL connection string also turns blnSaveinDB on, before
                ' GetSharedFolderPath can set it.
                blnSaveinDB = True

                ' A string without this fixed marker substring is passed through DecryptString;
                ' one containing it is used as written.
                If Not strRegConnectionString.Contains("briterex") Then
                    strRegConnectionString = DecryptString(strRegConnectionString)
                End If

            End If
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'").Length > 0 Then

            strSQLServerName = dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'")(0).Item("KeyValue")
        Else
            strSQLServerName = ""
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='InstallationType'").Length > 0 Then

            ' Val yields 0 for non-numeric text, so a bad value and a missing key both end as 0.
            intInstallationType = Val(dsApplicationSetting.Tables(0).Select("KeyName ='InstallationType'")(0).Item("KeyValue"))
        Else
            intInstallationType = 0
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='AuthenticationMode'").Length > 0 Then

            intAuthenticationMode = Val(dsApplicationSetting.Tables(0).Select("KeyName ='AuthenticationMode'")(0).Item("KeyValue"))

        Else
            intAuthenticationMode = 0
        End If


        If dsApplicationSetting.Tables(0).Select("KeyName ='UserName'").Length > 0 Then

            strUserID = dsApplicationSetting.Tables(0).Select("KeyName ='UserName'")(0).Item("KeyValue")
        Else
            strUserID = ""
        End If

        ' Unlike the keys above, a missing Password has no Else branch, so strPassword keeps its
        ' earlier value.
        If dsApplicationSetting.Tables(0).Select("KeyName ='Password'").Length > 0 Then


            strPassword = dsApplicationSetting.Tables(0).Select("KeyName ='Password'")(0).Item("KeyValue")

        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then

            strPCName = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0).Item("KeyValue")
        Else
            ' Without a ServerPCName setting, the local machine name in upper case is used.
            strPCName = UCase(System.Windows.Forms.SystemInformation.ComputerName)
        End If

        ' makeConnection runs only after every connection field above is set, and the ITOptions
        ' query below depends on it.
        makeConnection()

        GetSharedFolderPath()

        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.")
        End If

        ' args(4) names the return to open, for example "ITR-4".
        OpenReturnForm(args(4).ToString())


    End Sub

    ''' <summary>
    ''' Reads ITOptions key/value rows. SaveFileDB "Yes" can only turn blnSaveinDB on, and
    ''' SharedFolder sets DBPath. If DBPath is not an existing directory afterwards, including when
    ''' no row set it, DBPath becomes ITRWord under the startup folder.
    ''' </summary>
    Private Sub GetSharedFolderPath()

        Dim dtOptions As New DataTable
        strsql = "Select * from ITOptions"
        dtOptions = GetTable(strsql)
        If dtOptions.Rows.Count > 0 Then

            If dtOptions.Select("KeyName ='SaveFileDB'").Length > 0 Then
                If dtOptions.Select("KeyName = 'SaveFileDB'")(0).Item("KeyValue").ToString = "Yes" Then
                    blnSaveinDB = True
                End If

            End If

            If dtOptions.Select("KeyName ='SharedFolder'").Length > 0 Then
                DBPath = dtOptions.Select("KeyName = 'SharedFolder'")(0).Item("KeyValue")
            End If
        End If

        If Not FileIO.FileSystem.DirectoryExists(DBPath) Then
            DBPath = Application.StartupPath & "\ITRWord"
        End If

    End Sub

    ' Opens the return form for the return type and year, from the command line or the Form menu.
    Private Sub OpenReturnForm(ByVal strReturn As String)
        ' Year checks compare strings, and the first four digits decide the order. Example:
        ' "2016-17" < "2017-18" is true, so ITR-2 opens frmITR2; "2018-19" opens frmITR3. A name
        ' with no matching Case opens nothing.
        Select Case strReturn

            Case "ITR-1"
                frmITR1.MdiParent = Me
                frmITR1.Show()
                frmITR1.BringToFront()
            Case "ITR-2"
                If strAY < "2017-18" Then
                    frmITR2.MdiParent = Me
                    frmITR2.Show()
                Else
                    frmITR3.MdiParent = Me
                    frmITR3.Show()
                End If
            Case "ITR-2A"
                frmITR2A.MdiParent = Me
                frmITR2A.Show()
            Case "ITR-3"
                If strAY < "2017-18" Then
                    frmITR3.MdiParent = Me
                    frmITR3.Show()
                Else
                    frmITR317.MdiParent = Me
                    frmITR317.Show()
                End If
            Case "ITR-4"
                If strAY < "2017-18" Then
                    ' ITR-4 has three ranges: exactly "2016-17" opens frmITR416, earlier years
                    ' open frmITR4, and "2017-18" onward opens frmITR4Sugam.
                    If strAY = "2016-17" Then
                        frmITR416.MdiParent = Me
                        frmITR416.Show()
                    Else
                        frmITR4.MdiParent = Me
                        frmITR4.Show()
                    End If
                Else
                    frmITR4Sugam.MdiParent = Me
                    frmITR4Sugam.Show()
                End If
            Case "ITR-4S"
                frmITR4S.MdiParent = Me
                frmITR4S.Show()
            Case "ITR-5"
                If strAY < "2017-18" Then
                    If strAY = "2016-17" Then
                        ' Unlike the other branches, which show the default form instance, this
                        ' creates a new frmITR516 on each call.
                        Dim frmITR516ay16_17 = New SelriLia.frmITR516()
                        frmITR516ay16_17.MdiParent = Me
                        frmITR516ay16_17.Show()
                    Else
                        frmITR5.MdiParent = Me
                        frmITR5.Show()
                    End If
                Else
                    frmITR517.MdiParent = Me
                    frmITR517.Show()
                End If
            Case "ITR-6"
                ' ITR-6 switches forms one year earlier than the others, so "2016-17" already
                ' opens frmITR616.
                If strAY < "2016-17" Then
                    frmITR6.MdiParent = Me
                    frmITR6.Show()
                Else
                    frmITR616.MdiParent = Me
                    frmITR616.Show()
                End If
            Case "ITR-7"
                If strAY < "2017-18" Then
                    frmITR7.MdiParent = Me
                    frmITR7.Show()
                Else
                    frmITR717.MdiParent = Me
                    frmITR717.Show()
                End If
            Case "Form1"
                frmIDS.MdiParent = Me
                frmIDS.Show()
            Case "ITR1Bulk"
                frmBulkITR1.MdiParent = Me
                frmBulkITR1.Show()
            Case "Challan"
                frmChallan286.MdiParent = Me
                frmChallan286.Show()
        End Select
    End Sub

    Private Sub mnuITR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuITR1.Click, ITR2ToolStripMenuItem.Click, ITR3ToolStripMenuItem.Click, ITR4ToolStripMenuItem.Click, ITR4sToolStripMenuItem.Click, ITR5ToolStripMenuItem.Click, ITR6ToolStripMenuItem.Click, ITR7ToolStripMenuItem.Click
        ' The menu item's text is upper-cased and used as the return name, so it must equal a Case
        ' label such as "ITR-4S" after upper-casing, or no form opens.
        OpenReturnForm(UCase(CType(sender, ToolStripMenuItem).Text))
    End Sub


End Class
