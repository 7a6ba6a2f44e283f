' Partial form code that applies license, option and user-role settings once the assessee index
' form is up, and gives the form's controls their starting look. DoLicenseTask runs LicenseShow
' and then reads the shared license fields (LicenseType, LicenseUserId, LicenseAY) and the
' key/value rows of dtOption. From these it builds the window title, toggles buttons, masks the
' e-filing password, picks the assessment year and opens reminder or notice forms. DefaultSetting
' sets the date label and applies background colours and images to panels and buttons.
Option Strict Off
Option Explicit On
Imports MySql.Data.MySqlClient
Imports System.Web.HttpUtility
Imports System.Security.Cryptography
Imports System.Linq
Imports Newtonsoft.Json
Imports System.Threading.Tasks
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    Private Async Sub DoLicenseTask()
        ' The short await yields first, so the rest runs after the caller returns and resumes on
        ' the form's UI context.
        Await Task.Delay(10)
        Try
            ' LicenseShow runs before any license field is read below.
            LicenseShow()
            If LicenseTPCRN <> "" Then
                ToolStripLabel4.Text = LicenseUserId & " (" & LicenseTPCRN & ")"
            Else
                ToolStripLabel4.Text = LicenseUserId
            End If
            If blnClient = True Then
                Me.Text += " (Client) "
            End If
            ' Both e-filing license types get the title suffix and the copy button. A free license
            ' gets the button only while FreeUserNoOfDaysAsOnCurrentDate is 15 or less. Demo
            ' licenses get nothing.
            If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Then
                Me.Text += " (Platinum)"
                Me.btnCopyData.Visible = True
            ElseIf FreeUserNoOfDaysAsOnCurrentDate <= 15 And LicenseType = License_Type.LIC_FREE_VERSION Then
                Me.btnCopyData.Visible = True
            ElseIf LicenseType = License_Type.DEMO_ACTIVE Or LicenseType = License_Type.DEMO_EXPIRED Then
            Else
                If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Then
                    Me.Text += " (Platinum)"
                Else
                    Me.Text += " (Gold)"
                End If
            End If
            ' Both flags are reset first, so they stay False when the matching option row is
            ' missing.
            blnCloudDBServer = False
            blnSaveFileinDB = False
            ' Select returns an empty array when no row matches, so the Length check guards the
            ' (0) index.
            If dtOption.Select("KeyName ='ServerType'").Length > 0 Then
                If dtOption.Select("KeyName = 'ServerType'")(0)("KeyValue").ToString = "CloudServer" Then
                    Me.Text &= " (Online DB) "
                    blnCloudDBServer = True
                End If
            End If
            If dtOption.Select("KeyName ='SaveFileDB'").Length > 0 Then
                If dtOption.Select("KeyName = 'SaveFileDB'")(0)("KeyValue").ToString = "Yes" Then
                    blnSaveFileinDB = True
                End If
            End If
            ' Reminders show only if the option row exists and its value is exactly "False". A
            ' missing row means no reminder here, unlike the update check below.
            If LicenseType = License_Type.LIC_W_EFILING Then
                If dtOption.Select("KeyName ='DoNotshowDueDateRem'").Length > 0 Then
                    If dtOption.Select("KeyName ='DoNotshowDueDateRem'")(0)("KeyValue").ToString = "False" Then
                        frmNotificationReminder.LoadReminderDetails(False)
                        If frmNotificationReminder.sprReminder_Sheet1.NonEmptyRowCount > 0 Then
                            frmNotificationReminder.Show()
                            frmNotificationReminder.BringToFront()
                        End If
                    End If
                End If
                If dtOption.Select("KeyName ='BdayReminder'").Length > 0 Then
                    If dtOption.Select("KeyName ='BdayReminder'")(0)("KeyValue").ToString = "False" Then
                        Call BirthDayReminder()
                    End If
                End If
            ElseIf FreeUserNoOfDaysAsOnCurrentDate <= 15 And LicenseType = License_Type.LIC_FREE_VERSION Then
                Call ShowMessage("In Free Version This TaxPro IT Platinum Version Feature available only for 15 Days from Date of your Registration.")
                If dtOption.Select("KeyName ='DoNotshowDueDateRem'").Length > 0 Then
                    If dtOption.Select("KeyName ='DoNotshowDueDateRem'")(0)("KeyValue").ToString = "False" Then
                        frmNotificationReminder.LoadReminderDetails(False)
                        If frmNotificationReminder.sprReminder_Sheet1.NonEmptyRowCount > 0 Then
                            frmNotificationReminder.Show()
                            frmNotificationReminder.BringToFront()
                        End If
                    End If
                End If
                If dtOption.Select("KeyName ='BdayReminder'").Length > 0 Then
                    If dtOption.Select("KeyName ='BdayReminder'")(0)("KeyValue").ToString = "False" Then
                        Call BirthDayReminder()
                    End If
                End If
            End If
            ' The background update check runs unless DoNotShowUpdate is exactly "True", and it
            ' also runs when the row is missing.
            If dtOption.Select("KeyName ='DoNotShowUpdate'").Length > 0 Then
                If dtOption.Select("KeyName ='DoNotShowUpdate'")(0)("KeyValue").ToString = "True" Then
                Else
                    bgWorkShowUpdateMsg.RunWorkerAsync()
                End If
            Else
                bgWorkShowUpdateMsg.RunWorkerAsync()
            End If

            ' The flag defaults to True. UserManagement is called only for a non-empty level other
            ' than Admin, and the password is masked only if the flag is False afterwards.
            blnShoweFilingPwdOnlyAdmin = True
            If strUserLevel <> "" And strUserLevel <> "Admin" Then
                UserManagement()
                If blnShoweFilingPwdOnlyAdmin = False Then
                    txtEfiligpwd.PasswordChar = "*"
                End If
            End If
            ' For non-admin users with these hard-coded IDs, the password is always masked.
            ' Otherwise strPwdShow "True" unmasks it, even after the masking above.
            If strUserLevel <> "Admin" And (LicenseUserId = "client.one@mail.example" Or LicenseUserId = "client.two@mail.example" Or LicenseUserId = "client.three@mail.example") Then
                txtEfiligpwd.PasswordChar = "*"
                blnShoweFilingPwdOnlyAdmin = False
            Else
                If strPwdShow = "True" Then
                    txtEfiligpwd.PasswordChar = ""
                End If
            End If
            CheckDateFormat(Date.Now.Date)
            Me.lstAssessee.Focus()
            ' An assessment year of 2025 or lower shows the renewal picture.
            If Val(LicenseAY) <= 2025 Then
                picRenewal.Visible = True
            End If
            Dim strAY As String
            ' Builds the year label from LicenseAY. For example, "2024" gives Val 2024 + 1 = 2025,
            ' whose last two digits give "2024-25".
            strAY = LicenseAY.ToString & "-" & Microsoft.VisualBasic.Right((Val(LicenseAY) + 1).ToString, 2)
            cboAY.SelectedItem = strAY
            ' The handler is attached only here, so changes to cboSubGroup made earlier in loading
            ' run no handler.
            AddHandler cboSubGroup.SelectedIndexChanged, AddressOf cboSubGroup_SelectedIndexChanged
            blnLoadAss = False
            If LicenseUserId = "client.four@mail.example" Then
                frmReportAssesseeInfo.lblReport1.Text = "TaxProLog"
                frmReportAssesseeInfo.ShowDialog()
                frmReportAssesseeInfo.BringToFront()
            End If
            If LicenseUserId = "client.five@mail.example" Then
                frmCustomWorkstatus.ShowDialog()
                frmCustomWorkstatus.BringToFront()
            End If
            If dtOption.Select("KeyName ='DoNotShowMessage'").Length > 0 Then
                If dtOption.Select("KeyName ='DoNotShowMessage'")(0)("KeyValue").ToString = "True" Then
                Else
                    ShowNewInIT()
                End If
            Else
                ShowNewInIT()
            End If
            ' The comparison is between strings. "2024-25" >= "2023-24" holds because the strings
            ' differ first at the fourth character, where '4' > '3'.
            If Not IsNothing(LicenseUserId) And cboAY.Text >= "2023-24" Then
                frmClientAddressDetails.Show()
                frmClientAddressDetails.BringToFront()
            End If
            frmDueDateReminder.ShowDueDateNotification()
            ' The scroll position starts at the form width, and then the 10 ms timer begins.
            currentPosition = Me.Width
            Timerscroll.Interval = 10
            Timerscroll.Start()
            lblscrolltext.Text = ScrollingMsg
            grbNormal.Size = New Size(1346, 131)
            ' LastSeenDateTime is read from the first table of dsApplicationSetting. Without that
            ' row, the label is hidden.
            If dsApplicationSetting.Tables(0).Select("KeyName ='LastSeenDateTime'").Length > 0 Then
                LabelLastSeen.Text = "Last seen on:  " + dsApplicationSetting.Tables(0).Select("KeyName ='LastSeenDateTime'")(0)("KeyValue")
            Else
                LabelLastSeen.Visible = False
            End If
        Catch ex As Exception
            ' Exceptions are only logged, with message and stack trace. Nothing is rethrown from
            ' this Async Sub, so a failure leaves later steps undone without notice.
            Dim strMsg As String
            strMsg = "DoLicenseTask :" & ex.Message & "StackTrace : " & ex.StackTrace
            ClsError.LogError(strMsg)
        End Try
    End Sub
    ''' <summary>
    ''' Contains no Await, so it runs to the end before returning to the caller.
    ''' </summary>
    Private Async Sub DefaultSetting()
        ' Shows a weekday abbreviation, a two-digit day, a month abbreviation and a four-digit
        ' year.
        ToolStripLabel6.Text = Format(Date.Now, "ddd, dd-MMM-yyyy")
        TextBackColor(pnlAssesseeList)
        TextBackColor(pnlHighlight)
        TextBackColor(picDeleteAck)
        TextBackColor(picdeleteAckR)
        TextBackColor(Picdel143)
        TextBackColor(Picdel154)
        TextBackColor(picdeleteAudit)
        TextBackColor(picdelITRUack)
        TextBackColor(PnlLinks)
        ' The three nested loops reach only buttons exactly two container levels below the form.
        ' Buttons placed directly on the form or nested deeper are skipped.
        For Each Ctrl As Control In Me.Controls
            For Each subCtrl As Control In Ctrl.Controls
                For Each subImage As Control In subCtrl.Controls
                    If TypeOf subImage Is Button Then
                        ' btnViolet is the image source, so it and btnGreen are excluded.
                        If Not subImage.Name = "btnViolet" And Not subImage.Name = "btnGreen" Then
                            subImage.BackgroundImage = btnViolet.BackgroundImage
                        End If
                    End If
                Next
            Next
        Next
        ' These two buttons are set directly, whatever the loop above did.
        btnSearch.BackgroundImage = My.Resources.VioletBackGround
        btnBankSave.BackgroundImage = My.Resources.VioletBackGround
        pnlDetails.BackgroundImage = My.Resources.VioletBackGround
        pnlDetails.BackgroundImageLayout = ImageLayout.Stretch
        PnlAssesseeUtility.BackgroundImage = My.Resources.VioletBackGround
        PnlAssesseeUtility.BackgroundImageLayout = ImageLayout.Stretch
        PicLock.BackgroundImage = My.Resources.UnLock
    End Sub
End Class
