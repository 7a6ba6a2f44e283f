''' <summary>
''' Reads the command-line arguments and an XML settings file when the form loads, fills shared
''' globals (assessment year, assessee number, license type, database kind and connection settings),
''' calls MakeConnection, then opens one return-entry form as an MDI child of this form. The order
''' matters: connection globals must be filled before MakeConnection runs. The child form is chosen
''' first by assessment year and then by the return-type argument, so each year band has its own set
''' of forms.
''' </summary>
Public Class frmMain
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Left to the form's width puts lblMessage at the form's right edge, so it starts
        ' outside the visible area.
        lblMessage.Left = Me.Width
        Dim arrArgs As String()
        ' Element 0 is the executable path, so the caller's values sit at indexes 1 to 4, with the
        ' return type at index 3; with fewer than five elements, reading index 4 throws.
        arrArgs = Environment.GetCommandLineArgs()
        strAY = arrArgs(1).ToString
        intAssesseeNo = arrArgs(2).ToString
        LicenseType = UCase(arrArgs(4).ToString)
        ' Only the presence of a sixth element is checked; its value is never read.
        If arrArgs.Count >= 6 Then
            blnImportITR = True
        End If
        Dim strYYY As String
        strYYY = Microsoft.VisualBasic.Strings.Left(strAY, 4)
        strFY = (Convert.ToDouble(strYYY) - 1).ToString & "-" & Microsoft.VisualBasic.Strings.Right(strYYY, 2)
        Dim StrFilename As String
        ' Dir returns an empty string when the file is absent, and then nothing is read here.
        ' Every lookup below still needs a first table with KeyName and KeyValue columns.
        If Dir(Application.StartupPath & "\ApplicationSetting.xml") <> "" Then
            StrFilename = Application.StartupPath & "\ApplicationSetting.xml"
            dsApplicationSetting.ReadXml(StrFilename)
        End If
        Dim DBType As String
        ' Each setting is found by filtering on KeyName and taking the first matching row, so
        ' later duplicates are ignored.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DbType'").Length > 0 Then
            DBType = dsApplicationSetting.Tables(0).Select("KeyName ='DbType'")(0)("KeyValue")
            ' Only the exact text "MySQL" sets the flags; any other value leaves them as they
            ' were.
            If DBType = "MySQL" Then
                blnIsMySql = True
                blnSaveinDB = True
            End If
        End If
        If blnIsMySql = False Then
            If dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'").Length > 0 Then
                strRegConnectionString = dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'")(0)("KeyValue")

            End If
        Else
            If dsApplicationSetting.Tables(0).Select("KeyName ='MYSQLConnectionString'").Length > 0 Then
                strRegConnectionString = dsApplicationSetting.Tables(0).Select("KeyName ='MYSQLConnectionString'")(0)("KeyValue")
                ' A stored MySQL string that contains this marker text is used as it is; any other
                ' stored string is passed through DecryptString first.
                If Not strRegConnectionString.Contains("briterex") Then
                    strRegConnectionString = DecryptString(strRegConnectionString)
                End If
            End If
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'").Length > 0 Then
            strSQLServerName = dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'")(0)("KeyValue")
        Else
            strSQLServerName = ""
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='InstallationType'").Length > 0 Then
            ' Val turns text that is not numeric into 0, which is the same value used when the key
            ' is missing.
            intInstallationType = Val(dsApplicationSetting.Tables(0).Select("KeyName ='InstallationType'")(0)("KeyValue"))
        Else
            intInstallationType = 0
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='AuthenticationMode'").Length > 0 Then
            intAuthenticationMode = Val(dsApplicationSetting.Tables(0).Select("KeyName ='AuthenticationMode'")(0)("KeyValue"))
        Else
            intAuthenticationMode = 0
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='UserName'").Length > 0 Then
            strUserID = dsApplicationSetting.Tables(0).Select("KeyName ='UserName'")(0)("KeyValue")
        Else
            strUserID = ""
        End If
        ' There is no Else branch here, so strPassword keeps its earlier value when the key is
        ' absent.
        If dsApplicationSetting.Tables(0).Select("KeyName ='Password'").Length > 0 Then
            strPassword = dsApplicationSetting.Tables(0).Select("KeyName ='Password'")(0)("KeyValue")
        End If
        Dim strServerPath As String
        If dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then
            strServerPath = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0)("KeyValue")
        Else
            strServerPath = UCase(SystemInformation.ComputerName)
        End If
        MakeConnection()
        ' This is a string comparison, which works for year order because the values have a fixed
        ' width, for example "2021-22" >= "2020-21". Only this band handles the "U" return codes;
        ' every year below "2019-20" falls to the last branch.
        If strAY >= "2020-21" Then
            ' A return type that matches no Case opens no child form, leaving the parent empty.
            Select Case arrArgs(3).ToString
                Case "ITR-1"
                    frmITR1_20.MdiParent = Me
                    frmITR1_20.Show()
                Case "ITR-2"

                    frmITR2_20.MdiParent = Me
                    frmITR2_20.Show()

                Case "ITR-3"

                    frmITR3_20.MdiParent = Me
                    frmITR3_20.Show()

                Case "ITR-4"

                    frmITR4_20.MdiParent = Me
                    frmITR4_20.Show()

                Case "ITR-5"

                    frmITR5_20.Show()
                    frmITR5_20.MdiParent = Me

                Case "ITR-6"

                    frmITR6_20.MdiParent = Me
                    frmITR6_20.Show()

                Case "ITR-7"

                    frmITR7_20.MdiParent = Me
                    frmITR7_20.Show()
                Case "ITR1U"

                    frmITR1U_20.MdiParent = Me
                    frmITR1U_20.Show()
                Case "ITR2U"

                    frmITR2U_20.MdiParent = Me
                    frmITR2U_20.Show()
                Case "ITR3U"

                    frmITR3U_20.MdiParent = Me
                    frmITR3U_20.Show()
                Case "ITR4U"

                    frmITR4_ITRU_20.MdiParent = Me
                    frmITR4_ITRU_20.Show()
                Case "ITR5U"

                    frmITR5U_20.MdiParent = Me
                    frmITR5U_20.Show()
                Case "ITR6U"

                    frmITR6U_20.MdiParent = Me
                    frmITR6U_20.Show()
                Case "ITR7U"

                    frmITR7U_20.MdiParent = Me
                    frmITR7U_20.Show()
            End Select
        ElseIf strAY = "2019-20" Then
            Select Case arrArgs(3).ToString
                Case "ITR-1"
                    frmITR1_19.MdiParent = Me
                    frmITR1_19.Show()
                    ' In this band only the ITR-1 form is also brought to the front after it is
                    ' shown.
                    frmITR1_19.BringToFront()
                Case "ITR-2"
                    frmITR2_19.MdiParent = Me
                    frmITR2_19.Show()
                Case "ITR-3"

                    frmITR3_19.MdiParent = Me
                    frmITR3_19.Show()
                Case "ITR-4"

                    frmITR4_19.MdiParent = Me
                    frmITR4_19.Show()
                Case "ITR-5"

                    frmITR5_19.Show()
                    frmITR5_19.MdiParent = Me

                Case "ITR-6"

                    frmITR6_19.MdiParent = Me
                    frmITR6_19.Show()

                Case "ITR-7"

                    frmITR7_19.MdiParent = Me
                    frmITR7_19.Show()
            End Select
        Else
            ' Any assessment year that is neither in the 2020-21-onward band nor "2019-20" uses
            ' these forms, with no year suffix.
            Select Case arrArgs(3).ToString
                Case "ITR-1"

                    frmITR1.MdiParent = Me
                    frmITR1.Show()
                    frmITR1.BringToFront()
                Case "ITR-2"

                    frmITR2.MdiParent = Me
                    frmITR2.Show()

                Case "ITR-3"

                    frmITR3.MdiParent = Me
                    frmITR3.Show()

                Case "ITR-4"

                    frmITR4.MdiParent = Me
                    frmITR4.Show()

                Case "ITR-5"

                    frmITR5.Show()
                    frmITR5.MdiParent = Me

                Case "ITR-6"

                    frmITR6.MdiParent = Me
                    frmITR6.Show()

                Case "ITR-7"

                    frmITR7.MdiParent = Me
                    frmITR7.Show()
            End Select
        End If
    End Sub
End Class
