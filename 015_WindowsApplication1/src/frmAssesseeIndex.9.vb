' Handles the assessee screen's acknowledgement and intimation PDF buttons, the right-click menus
' on the return and audit grids and the assessee list, per-year assessee locking, licence
' evaluation and several hover effects. Each Save/Open button uses the caption of a paired label
' as its state: a click while it reads "Save…" saves and rewrites the caption, and a later click
' opens the PDF. The PDF path is built from strSharedFolderPath, the e-Return Ack subfolder,
' intAssesseeNo, strAY and usually txtFileNo. Grid menu items act on activeSpread, which the grid
' MouseDown handlers set. LicenseShow reads dsApplicationSetting and sets LicenseType,
' strLicenseStatus and strLicenseProduct.
Imports WindowsApplication1.BriteRexMain
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves or opens the original-return acknowledgement, choosing the action from Label19's
    ''' caption.
    ''' </summary>
    Private Sub btnSaveAckO_Click(sender As Object, e As EventArgs) Handles btnSaveAckO.Click
        If Not Directory.Exists(strSharedFolderPath) Then 'If Other User Directory Is Not Exists then assign Default path
            strSharedFolderPath = Application.StartupPath & "\Acknowledgement"
            ' The fallback folder sits beside the executable and is created, so every PDF path
            ' below has an existing root.
            Directory.CreateDirectory(strSharedFolderPath)
        End If
        If Label19.Text = "Save Ack (O)" Then
            Dim GoGST2 As Boolean = True
            ' The flag is set True just above, so a save is always handed to SaveAckByChrome and
            ' the handler returns here.
            If GoGST2 = True Then
                SaveAckByChrome()
                Exit Sub
            End If
            If txtFileNo.Text.Contains("/") Or txtFileNo.Text.Contains(":") Or txtFileNo.Text.Contains("*") Or
             txtFileNo.Text.Contains("?") Or txtFileNo.Text.Contains("''") Or txtFileNo.Text.Contains("<") Or
             txtFileNo.Text.Contains(">") Or txtFileNo.Text.Contains("|") Then
                ShowErrorMessage("Please Remove Special Character from File No like /,\,:,*,?,'',<,>,| after that click here")
                Exit Sub
            End If
            strDownloadACK = "Original"
            If frmUtility.IsHandleCreated Then
                frmUtility.Close()
            End If
            frmUtility.blnAckSelected = True
            frmUtility.Show()
            frmUtility.BringToFront()
            Label19.Text = "Open Ack (O)"
            For i As Int16 = 0 To sprReturnDetails_Sheet1.NonEmptyRowCount - 1
                If cboAY.Text = Trim(sprReturnDetails_Sheet1.Cells(i, 0).Text) Then
                    If sprReturnDetails_Sheet1.Cells(i, 4).Text <> "" Then
                        lblReturn.Text = ReturnFiled.Text
                        lblReturn.BackColor = ReturnFiled.BackColor
                        Call AssignReturnStatus()
                    End If
                End If
            Next i
        ElseIf Label19.Text = "Open Ack (O)" Then
            ' Tries the name without the file number first and falls back to the name with it,
            ' e.g. assessee 12 with file no A1 gives "12 <AY>.pdf", then "12 <AY> A1.pdf".
            If File.Exists(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString) & ".pdf") Then
                ' Shell starts explorer on the PDF path so the default viewer opens it, and
                ' returns without waiting.
                Shell("explorer " & Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString) & ".pdf", AppWinStyle.MaximizedFocus)
            Else
                Shell("explorer " & Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & ".pdf", AppWinStyle.MaximizedFocus)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same save/open toggle as btnSaveAckO_Click, but for the revised return and keyed on Label20;
    ''' it sets the shared blnR flag to True before the save is handed off.
    ''' </summary>
    Private Sub btnSaveAckR_Click(sender As Object, e As EventArgs) Handles btnSaveAckR.Click
        If Not Directory.Exists(strSharedFolderPath) Then 'If Other User Directory Is Not Exists then assign Default path
            strSharedFolderPath = Application.StartupPath & "\Acknowledgement"
            Directory.CreateDirectory(strSharedFolderPath)
        End If
        If Label20.Text = "Save Ack (R)" Then

            Dim GoGST2 As Boolean = True
            If GoGST2 = True Then
                blnR = True
                SaveAckByChrome()
                Exit Sub
            End If
            If txtFileNo.Text.Contains("/") Or txtFileNo.Text.Contains("/") Or txtFileNo.Text.Contains(":") Or txtFileNo.Text.Contains("*") Or
           txtFileNo.Text.Contains("?") Or txtFileNo.Text.Contains("''") Or txtFileNo.Text.Contains("<") Or
           txtFileNo.Text.Contains(">") Or txtFileNo.Text.Contains("|") Then
                ShowErrorMessage("Please Remove Special Character from FileNo like /,\,:,*,?,'',<,>,| after that click here")
                Exit Sub
            End If
            strDownloadACK = "Revised"
            If frmUtility.IsHandleCreated Then
                frmUtility.Close()
            End If
            frmUtility.blnAckSelected = True
            frmUtility.Show()
            frmUtility.BringToFront()
            Label20.Text = "Open Ack (R)"
        ElseIf Label20.Text = "Open Ack (R)" Then
            ' Only the name with the file number and a " Revised.pdf" suffix is tried, e.g. "12
            ' <AY> A1 Revised.pdf", with no existence check or fallback name.
            Shell("explorer " & Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " Revised.pdf", AppWinStyle.MaximizedFocus)
        End If
    End Sub
    ''' <summary>
    ''' Takes an intimation PDF picked by the user and has an external tool write a decrypted copy
    ''' into the acknowledgement folder. It then switches Label22 to its Open state so the next
    ''' click shows that copy.
    ''' </summary>
    Private Sub btnSaveIntimation_Click(sender As Object, e As EventArgs) Handles btnSaveIntimation.Click
        ' Show is not modal, so the handler carries on at once and builds paths from whatever
        ' strSharedFolderPath holds now.
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
        End If
        If Label22.Text = "Save 143 Inti" Then

            ' The file number becomes part of the output file name, so any listed character stops
            ' the handler before the dialog opens.
            If txtFileNo.Text.Contains("/") Or txtFileNo.Text.Contains("/") Or txtFileNo.Text.Contains(":") Or txtFileNo.Text.Contains("*") Or
           txtFileNo.Text.Contains("?") Or txtFileNo.Text.Contains("''") Or txtFileNo.Text.Contains("<") Or
           txtFileNo.Text.Contains(">") Or txtFileNo.Text.Contains("|") Then
                ShowErrorMessage("Please Remove Special Character from FileNo like /,\,:,*,?,'',<,>,| after that click here")
                Exit Sub
            End If
            Dim openFile As New OpenFileDialog
            openFile.Filter = ("Intimation File-pdf|*.pdf|All Files|*.*")
            openFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            openFile.Title = "Intimation"
            If openFile.ShowDialog() = DialogResult.OK Then
                ' Double quotes are stripped because this text is passed as a quoted command-line
                ' argument below, where a quote inside would split it.
                Dim strPANDOB As String = txtPANDOB.Text.Replace(Chr(34), "")
                Dim strINTPDFPath As String = openFile.FileName
                ' Same naming pattern as the acknowledgements with a " 143Intimation.pdf" suffix,
                ' e.g. "12 <AY> A1 143Intimation.pdf"; the Open branch rebuilds this name.
                Dim strDECINTPDFPath As String = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " 143Intimation.pdf"
                ' Arguments in order: quoted source path, quoted target path, the word decrypt,
                ' the quoted txtPANDOB text, then fixed arguments. Shell returns without waiting
                ' for the tool to finish.
                Shell(Application.StartupPath & "\TPPDFNew.exe " & Chr(34) & strINTPDFPath & Chr(34) & " " & Chr(34) & strDECINTPDFPath & Chr(34) & " " & "decrypt" & " " & Chr(34) & strPANDOB & Chr(34) & " 10100000 " & Chr(34), AppWinStyle.MinimizedFocus)
                ' Because the tool runs asynchronously, a single three-second pause gives it time
                ' to write the file; the caption below changes whether or not the file exists by
                ' then.
                If Not IO.File.Exists(strDECINTPDFPath) Then
                    System.Threading.Thread.Sleep(3000)
                End If
                Label22.ForeColor = Color.BlueViolet
                Label22.Text = "Open 143 Inti"
            End If
        ElseIf Label22.Text = "Open 143 Inti" Then
            ' A non-empty strIntimationFile takes precedence over the rebuilt default name.
            If strIntimationFile <> "" Then
                Shell("explorer " & Trim(strIntimationFile), AppWinStyle.MaximizedFocus)
            Else
                Shell("explorer " & Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " 143Intimation.pdf", AppWinStyle.MaximizedFocus)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts into whichever grid last received a mouse press, as recorded in activeSpread.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        InsertRows(activeSpread)
    End Sub
    ''' <summary>
    ''' After deletion, the change is saved at once for the two known grids, matched by control
    ''' Name; any other grid is not saved here.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        DeleteRows(activeSpread)
        If activeSpread.Name = "sprAuditReport" Then
            SaveAuditDetails()
        ElseIf activeSpread.Name = "sprReturnDetails" Then
            Dim CReturnFileDetails As New clsReturnFileDetails
            CReturnFileDetails.SaveReturnDetails()
        End If
    End Sub
    Private Sub sprReturnDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprReturnDetails.MouseDown
        activeSpread = sprReturnDetails
    End Sub
    Private Sub sprAuditReport_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAuditReport.MouseDown
        activeSpread = sprAuditReport
    End Sub
    ''' <summary>
    ''' A right-click first selects the item under the pointer, so the hide menu acts on that row; a
    ''' click on empty space shows no menu.
    ''' </summary>
    Private Sub lstAssessee_MouseDown(sender As Object, e As MouseEventArgs) Handles lstAssessee.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If lstAssessee.GetItemAt(e.X, e.Y) IsNot Nothing Then
                lstAssessee.GetItemAt(e.X, e.Y).Selected = True
                cmsHide.Show(lstAssessee, e.X, e.Y)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The database row is chosen by intAssesseeNo, while the list item removed is lstAssessee's
    ''' focused item.
    ''' </summary>
    Private Sub HideAssesseeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuHideAssessee.Click
        StrSql = "Update AssesseeInfo Set HideStatus= 1 where AssesseeNo=" & intAssesseeNo.ToString & ""
        RunSql(StrSql)
        lstAssessee.Items.RemoveAt(lstAssessee.FocusedItem.Index)
    End Sub
    ''' <summary>
    ''' Locks or unlocks the current assessee, for a fixed list of assessment years or only the
    ''' selected one, after a password check when one is stored in LockAssPwd.
    ''' </summary>
    Private Sub PicLock_Click(sender As Object, e As EventArgs) Handles PicLock.Click
        Dim strLockPwd As String
        Dim blnIsLockPwdExist As Boolean
        StrSql = "select LockPwd from LockAssPwd"
        ' The stored password is read only when blnIsMySql is False.
        If blnIsMySql = False Then strLockPwd = GetSqlvalue(StrSql, Nothing)
        ' An empty stored password skips the prompt; otherwise the trimmed input must match
        ' exactly, and a mismatch ends the handler.
        If strLockPwd = "" Then
            blnIsLockPwdExist = True
        Else
            Dim strInputPwd As String = InputBox("Enter Assessee locking / unlocking Password", "GalreRen IT")
            If strLockPwd = Trim(strInputPwd) Then
                blnIsLockPwdExist = True
            Else
                blnIsLockPwdExist = False
                ShowErrorMessage("Password does not match, Please enter correct password")
                Exit Sub
            End If
        End If
        Dim blnAllYears As Boolean = False
        Dim intMsgResult As Integer
        ' blnLockAssessee holds the current state: False means this click locks and True means it
        ' unlocks. Cancel on the lock prompt leaves everything unchanged.
        If blnLockAssessee = False Then ' For locking
            intMsgResult = MsgBox("Do you want to Lock Assessee for ALL YEARS?" & vbCrLf & "Yes = All Years Lock" & vbCrLf & "No = Selected AY Lock", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Lock Option")
            If intMsgResult = MsgBoxResult.Yes Then
                blnAllYears = True
            ElseIf intMsgResult = MsgBoxResult.No Then
                blnAllYears = False
            Else
                Exit Sub
            End If
        End If
        ' Row 0 of dtAssessee supplies the current AssesseeLock value; if the table is empty,
        ' nothing is written and the flag keeps its value.
        If dtAssessee.Rows.Count > 0 Then
            If blnLockAssessee = False Then ' For locking
                If blnAllYears = True Then
                    ' An all-years lock overwrites AssesseeLock with a fixed comma-separated list
                    ' of assessment years.
                    Dim AyList As String = "2017-18,2018-19,2019-20,2020-21,2021-22,2022-23,2023-24,2024-25,2025-26"

                    StrSql = "UPDATE AssesseeInfo SET AssesseeLock='" & AyList & "' WHERE AssesseeNo=" & intAssesseeNo.ToString
                Else
                    ' A single-year lock appends a space and the last two characters of strAYLeft,
                    ' e.g. existing "24" with strAYLeft ending "25" gives "24 25".
                    Dim AyList As String = Trim(dtAssessee.Rows(0).Item("AssesseeLock").ToString) & " " & Strings.Right(strAYLeft, 2).ToString
                    StrSql = "UPDATE AssesseeInfo SET AssesseeLock='" & AyList.Replace("'", "''") & "' WHERE AssesseeNo=" & intAssesseeNo.ToString
                End If

                RunSql(StrSql)
                ShowMessage("Assessee Locked Successfully.")
                blnLockAssessee = True
            Else
                ' The unlock prompt has no Cancel: Yes clears AssesseeLock entirely, and No
                ' removes only the selected year.
                intMsgResult = MsgBox("Do you want to Unlock Assessee for ALL YEARS?" & vbCrLf & "Yes = All Years Unlock" & vbCrLf & "No = Selected AY Unlock", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Unlock Option")
                If intMsgResult = MsgBoxResult.Yes Then
                    StrSql = "UPDATE AssesseeInfo SET AssesseeLock='' WHERE AssesseeNo=" & intAssesseeNo.ToString
                Else
                    Dim AyList As String = Trim(dtAssessee.Rows(0).Item("AssesseeLock").ToString)
                    ' Every occurrence of the two-character year is removed, e.g. "24 25" with
                    ' strAYLeft ending "25" becomes "24 " before the trim on the next read.
                    AyList = AyList.Replace(Strings.Right(strAYLeft, 2).ToString, "")
                    StrSql = "UPDATE AssesseeInfo SET AssesseeLock='" & AyList.Replace("'", "''") & "' WHERE AssesseeNo=" & intAssesseeNo.ToString
                End If

                RunSql(StrSql)
                blnLockAssessee = False
                ShowMessage("Assessee Unlock Successfully.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works out the licence state for this machine. It reads the server PC name and the encrypted
    ''' registration values, has clsLicenseDtls load the licence for that PC, and applies the
    ''' free-version rules to any unpaid type. It then restricts client PCs and decides which form,
    ''' status text and renewal prompt to show.
    ''' </summary>
    Private Sub LicenseShow()
        Dim strLicensePCName As String
        ' Without a ServerPCName setting, this PC is treated as the server.
        If dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then
            strLicensePCName = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0)("KeyValue")
        Else
            strLicensePCName = UCase(SystemInformation.ComputerName)
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='RegisteredMobileNo'").Length > 0 Then
            ' These settings are stored encrypted; when a key is missing, the global keeps its
            ' previous value.
            strRegisteredMobileNo = DecryptString(dsApplicationSetting.Tables(0).Select("KeyName ='RegisteredMobileNo'")(0)("KeyValue"))
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='RegisterEmailID'").Length > 0 Then
            strRegisteredEmailID = DecryptString(dsApplicationSetting.Tables(0).Select("KeyName ='RegisterEmailID'")(0)("KeyValue"))
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='Flag'").Length > 0 Then
            strRegisteredFreeUser = DecryptString(dsApplicationSetting.Tables(0).Select("KeyName ='Flag'")(0)("KeyValue"))
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='LastOTPReceived'").Length > 0 Then
            strLastOTPReceived = DecryptString(dsApplicationSetting.Tables(0).Select("KeyName ='LastOTPReceived'")(0)("KeyValue"))
        End If
        ' A PC whose name differs from the server name, compared case-insensitively, is marked as
        ' a client.
        If UCase(strLicensePCName) <> UCase(SystemInformation.ComputerName) Then blnClient = True 'This is For Clt
        Dim CLicnceDetls As New clsLicenseDtls 'This is for Srv
        CLicnceDetls.CheckLicenseFromDB(strLicensePCName) 'This is for Srv

        ' Four licence types count as paid; every other type goes through the free-version rules.
        If LicenseType <> License_Type.LIC_W_EFILING And LicenseType <> License_Type.LIC_W_EFILING_GL And LicenseType <> License_Type.LIC_WO_EFILING And LicenseType <> License_Type.LIC_WO_EFILING_GL Then
            ' The free rules apply only when Flag decrypts to "Yes" and the registered mobile
            ' number is ten characters long; otherwise LicenseType stays as loaded.
            If strRegisteredFreeUser = "Yes" And strRegisteredMobileNo.Length = 10 Then
                LicenseUserId = "Free Version"
                Dim strLastRegisteredFreeDate As String = ""
                ' A RegisteredDate that is already a readable date is discarded; only a value that
                ' is not a date as stored is decrypted and used.
                If dsApplicationSetting.Tables(0).Select("KeyName ='RegisteredDate'").Length > 0 Then
                    strLastRegisteredFreeDate = dsApplicationSetting.Tables(0).Select("KeyName ='RegisteredDate'")(0)("KeyValue").ToString
                    If IsDate(strLastRegisteredFreeDate) Then
                        strLastRegisteredFreeDate = ""
                    Else
                        strLastRegisteredFreeDate = DecryptString(strLastRegisteredFreeDate)
                    End If
                End If
                If IsDate(strLastRegisteredFreeDate) Then
                    ' Days since registration, turned to text and read back with Val; e.g. 310.4
                    ' days gives 310.4, which is over the 300-day limit.
                    Dim FreeNoOfDays As String = (Date.Now - CDate(strLastRegisteredFreeDate)).TotalDays.ToString
                    ' FreeUserNoOfDaysAsOnCurrentDate is filled only while it is still 0, so the
                    ' first computed value is kept.
                    If FreeUserNoOfDaysAsOnCurrentDate = 0 Then
                        FreeUserNoOfDaysAsOnCurrentDate = Val(FreeNoOfDays)
                    End If
                    If Val(FreeNoOfDays) > 300 Then
                        ShowErrorMessage("Software free version activated from " & strLastRegisteredFreeDate & ". Now it expired, please contact to GalreRen Support 0000-1234567")
                        LicenseType = License_Type.DEMO_EXPIRED
                    Else
                        ' The day name comes from the current culture, so this check matches only
                        ' where Monday formats as "Mon"; on that day, clsFreeRegDate checks the
                        ' registration again.
                        If Date.Today.ToString("ddd") = "Mon" Then
                            '******************TO UPDATE REGISTERED DATE EVERY WEEKLY MONDAY*************************************
                            Dim CFreeRegDate As New clsFreeRegDate
                            If Not CFreeRegDate.FreeRegDateExperied(strRegisteredMobileNo, strRegisteredEmailID) Then
                                LicenseType = License_Type.LIC_FREE_VERSION
                            Else
                                LicenseType = License_Type.DEMO_EXPIRED
                            End If

                        Else
                            LicenseType = License_Type.LIC_FREE_VERSION
                        End If

                    End If

                Else 'There is no data for last re-registerd date.

                    ' With no usable registered date, clsFreeRegDate alone decides between free
                    ' and expired.
                    Dim CFreeRegDate As New clsFreeRegDate
                    If Not CFreeRegDate.FreeRegDateExperied(strRegisteredMobileNo, strRegisteredEmailID) Then
                        LicenseType = License_Type.LIC_FREE_VERSION
                    Else
                        LicenseType = License_Type.DEMO_EXPIRED
                    End If

                End If

                ' When a date is known, this block sets LicenseType again in every branch,
                ' replacing the result chosen above.
                If IsDate(strLastRegisteredFreeDate) Then
                    ' Registrations on or before a fixed cut-off count the days left until a fixed
                    ' end date, capped at 30; e.g. 45 days left shows 30, and 0 or fewer expires
                    ' the licence.
                    If CDate(strLastRegisteredFreeDate) <= CDate("16/02/2026") Then
                        Dim FreeLastDate As Date = CDate("18/03/2026")

                        Dim FreeNoOfDays As String = (FreeLastDate - Date.Now).TotalDays.ToString
                        ' Assigning Val's Double to a Long rounds it, e.g. 12.6 becomes 13.
                        Dim FreeVersionDaysRemaining As Long = Val(FreeNoOfDays)
                        If Val(FreeVersionDaysRemaining) > 30 Then FreeVersionDaysRemaining = 30
                        If Val(FreeVersionDaysRemaining) > 0 And Val(FreeVersionDaysRemaining) <= 30 Then
                            ShowMessage("Your Free License Version " & Val(FreeVersionDaysRemaining).ToString & "  Days remaining.")
                            LicenseType = License_Type.LIC_FREE_VERSION
                        Else
                            ShowErrorMessage("Your Free License Version Expired. For Purchase Contact Contoso Software Services-0000-1234567")
                            LicenseType = License_Type.DEMO_EXPIRED
                        End If

                    Else
                        ' For later registrations the number shown is days elapsed since
                        ' registration; values from 1 to 30 keep the free licence and any other
                        ' value expires it, e.g. 10 days elapsed shows 10.
                        Dim FreeNoOfDays As String = (Date.Now - CDate(strLastRegisteredFreeDate)).TotalDays.ToString
                        Dim FreeVersionDaysRemaining As Long = Val(FreeNoOfDays)
                        If Val(FreeVersionDaysRemaining) > 0 And Val(FreeVersionDaysRemaining) <= 30 Then
                            ShowMessage("Your Free License Version " & Val(FreeVersionDaysRemaining).ToString & "  Days remaining.")
                            LicenseType = License_Type.LIC_FREE_VERSION
                        Else
                            ShowErrorMessage("Your Free License Version Expired. For Purchase Contact Contoso Software Services-0000-1234567")
                            LicenseType = License_Type.DEMO_EXPIRED
                        End If
                    End If

                End If
            End If
        End If
        ' On a client PC, any unpaid type is forced to DEMO_EXPIRED, overriding the free-version
        ' result.
        If blnClient = True And LicenseType <> License_Type.LIC_W_EFILING And LicenseType <> License_Type.LIC_W_EFILING_GL And LicenseType <> License_Type.LIC_WO_EFILING And LicenseType <> License_Type.LIC_WO_EFILING_GL Then
            ShowErrorMessage("GalreRen IT Free Version or Demo Version can be used only in Single User. To use s/w in LAN Version Purchase or Upgrade your license to LAN Version. Please contact to GalreRen Support 0000-1234567")
            LicenseType = License_Type.DEMO_EXPIRED
        End If

        ' Paid and free types only get a status text. DEMO_EXPIRED with no user id opens settings
        ' modally. Any other case opens settings when there is no user id, or otherwise the
        ' registration form modally and is labelled Demo Version.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_W_EFILING_GL Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.LIC_WO_EFILING_GL Then
            strLicenseStatus = "License Version"
        ElseIf LicenseType = License_Type.LIC_FREE_VERSION Then
            strLicenseStatus = "Free Version"
        ElseIf LicenseType = License_Type.DEMO_EXPIRED And LicenseUserId = "" Then
            frmApplicationSetting.ShowDialog()
            frmApplicationSetting.BringToFront()
        Else
            If LicenseUserId = "" Then
                frmApplicationSetting.Show()
                frmApplicationSetting.BringToFront()
            Else
                frmRegistrationNew.ShowDialog()
                strLicenseStatus = "Demo Version"
            End If

        End If
        ' Maps the product value to its display name; products not listed show "Not Available".
        If LicenseProduct.ToString <> "" Then
            Select Case LicenseProduct
                Case License_Product.IT_Gold_With_Efiling
                    strLicenseProduct = "GalreRen IT Gold With E-Filing"
                Case License_Product.IT_Gold_Without_Efiling
                    strLicenseProduct = "GalreRen IT Gold Without E-Filing"
                Case License_Product.IT_Platinum_With_Efiling
                    strLicenseProduct = "GalreRen IT Platinum With E-Filing"

                Case Else
                    strLicenseProduct = "Not Available"
            End Select
        End If
        ' Only non-demo types are checked for renewal: DoRenewal runs when a set LicenseAY is
        ' below the first four characters of the first cboAY item; otherwise the renewal picture
        ' is hidden.
        If LicenseType <> License_Type.DEMO_ACTIVE And LicenseType <> License_Type.DEMO_EXPIRED Then
            If LicenseAY < Strings.Left(cboAY.Items(0).ToString, 4) And LicenseAY <> Nothing Then
                DoRenewal()
            Else
                picRenewal.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' When Check_LockAssessee returns True, nothing is launched.
    ''' </summary>
    Private Sub PicFinancial_Click(sender As Object, e As EventArgs) Handles PicFinancial.Click
        If Check_LockAssessee() = True Then
            Exit Sub
        End If
        Dim FinLicense As String = ""
        If LicenseType = License_Type.LIC_W_EFILING Then
            FinLicense = "P"
        Else
            FinLicense = "D"
        End If
        ' The external program gets space-separated arguments: the financial year, the assessee
        ' number, the literal Fin, and P for LIC_W_EFILING or D for any other licence.
        Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFinancialYear & " " & intAssesseeNo.ToString & " Fin " & FinLicense)

    End Sub
    ''' <summary>
    ''' Borrows btnGreen's image on hover, and btnViolet's on leave.
    ''' </summary>
    Private Sub btnWhatsNew_MouseHover(sender As Object, e As EventArgs) Handles btnWhatsNew.MouseHover
        btnWhatsNew.BackgroundImage = btnGreen.BackgroundImage
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnWhatsNew_MouseLeave(sender As Object, e As EventArgs) Handles btnWhatsNew.MouseLeave
        btnWhatsNew.BackgroundImage = btnViolet.BackgroundImage
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnQuickLink_MouseHover(sender As Object, e As EventArgs) Handles btnQuickLink.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnQuickLink_MouseLeave(sender As Object, e As EventArgs) Handles btnQuickLink.MouseLeave
        ' The leave effect is skipped while frmQuickLinks is visible, so the button stays
        ' highlighted while that form is open.
        If frmQuickLinks.Visible = False Then
            MouseLeaveEvent(sender)
        End If
    End Sub
    Private Sub btnIntimation_MouseHover(sender As Object, e As EventArgs) Handles btnIntimation.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnIntimation_MouseLeave(sender As Object, e As EventArgs) Handles btnIntimation.MouseLeave
        ' The highlight is kept while frmIntimationAck is visible.
        If frmIntimationAck.Visible = False Then
            MouseLeaveEvent(sender)
        End If
    End Sub
    Private Sub btnSaveAckO_MouseHover(sender As Object, e As EventArgs) Handles btnSaveAckO.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSaveAckO_MouseLeave(sender As Object, e As EventArgs) Handles btnSaveAckO.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSaveAckR_MouseHover(sender As Object, e As EventArgs) Handles btnSaveAckR.MouseHover
        ' Takes btnGreen's background on hover, like btnWhatsNew.
        btnSaveAckR.BackgroundImage = btnGreen.BackgroundImage
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSaveAckR_MouseLeave(sender As Object, e As EventArgs) Handles btnSaveAckR.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSaveIntimation_MouseHover(sender As Object, e As EventArgs) Handles btnSaveIntimation.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSaveIntimation_MouseLeave(sender As Object, e As EventArgs) Handles btnSaveIntimation.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' Wired to btnTDSTCS events; on leave, the highlight is kept while frmTDSDetails is visible.
    ''' </summary>
    Private Sub btnSettings_MouseHover(sender As Object, e As EventArgs) Handles btnTDSTCS.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSettings_MouseLeave(sender As Object, e As EventArgs) Handles btnTDSTCS.MouseLeave
        If frmTDSDetails.Visible = False Then
            MouseLeaveEvent(sender)
        End If
    End Sub
    Private Sub btnAdvanceTax_MouseHover(sender As Object, e As EventArgs) Handles btnAdvanceTax.MouseHover
        MouseHoverEvent(sender)
    End Sub

End Class
