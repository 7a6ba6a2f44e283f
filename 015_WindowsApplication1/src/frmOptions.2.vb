' Shows and saves program options. Each setting row in dtOption is matched to a control in a
' GroupBox directly on Panel1 by the control's name with its first three characters removed. Load
' fills the font and state lists, applies the saved rows, uses registry values for the company
' details if none were stored, reads the browser choice from dsApplicationSetting, and calls
' ResetChanges only after all of that. Save reloads ITOptions, passes each control's value to
' AddUpdateSettingInDB, writes the table back, refreshes several shared flags and closes. Closing
' while CheckChanges reports edits offers to run save first.
Imports System.Windows.Forms.DialogResult
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Security.Cryptography
Imports System.Threading.Thread
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Collections.Generic
Imports CrystalDecisions.CrystalReports

Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Answering Yes runs the full save path with an empty EventArgs. Answering No lets the close
    ''' go ahead without writing anything.
    ''' </summary>
    Private Sub frmOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If BriteRexMain.CheckChanges(FormChangedComponent1) = True Then
            If MsgBox("Do you want to save changes", vbYesNo, "TaxPro IT") = vbYes Then
                Call btnSave_Click(sender, New System.EventArgs)
            End If
        End If
    End Sub
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any failure jumps to ErrorHandler, which logs under this method's name, reports, and
        ' resumes at ExitHandler, so the remaining load steps are skipped.
        On Error GoTo ErrorHandler
        cboFontSize.SelectedItem = "10"
        BriteRexMain.TextBackColor(Panel1)
        cboState.Items.AddRange(BriteRexMain.arrStateList)
        ' These are the same routine the MouseLeave handlers below call, applied to each button
        ' once at load.
        BriteRexMain.MouseLeaveEvent(btnClose)
        BriteRexMain.MouseLeaveEvent(btnSave)
        BriteRexMain.MouseLeaveEvent(btnDueDateReminder)
        BriteRexMain.MouseLeaveEvent(btnUser)
        BriteRexMain.MouseLeaveEvent(btnDueDateNotification)
        Dim iFamCount As Integer
        ' Lists every installed font family name before Times New Roman is selected.
        For iFamCount = 0 To System.Drawing.FontFamily.Families.Length - 1
            cboFontName.Items.Add(System.Drawing.FontFamily.Families(iFamCount).Name)
        Next
        cboFontName.SelectedItem = "Times New Roman"
        chkShowInterestAgriWorking.Checked = True
        Dim S As Integer
        ' For every option row, each control inside each GroupBox on Panel1 is checked. Key and
        ' KeyValue are shared variables that are overwritten for each row. A row with KeyName
        ' "AOPSC" matches a control named chkAOPSC, because Mid from position 4 gives "AOPSC".
        If dtOption.Rows.Count > 0 Then
            For S = 0 To dtOption.Rows.Count - 1
                Key = dtOption.Rows(S)("KeyName").ToString
                KeyValue = dtOption.Rows(S)("KeyValue").ToString
                For Each ctrl As Control In Panel1.Controls
                    If TypeOf ctrl Is GroupBox Then
                        For Each cctrl As Control In ctrl.Controls

                            If Mid(cctrl.Name, 4) = Key Then
                                If TypeOf cctrl Is CheckBox Then
                                    ' Only "true" in any letter case ticks the box. Any other
                                    ' text, including an empty value, clears it.
                                    If UCase(KeyValue) = "TRUE" Then
                                        CType(cctrl, CheckBox).Checked = True
                                    Else
                                        CType(cctrl, CheckBox).Checked = False
                                    End If
                                End If
                                If TypeOf cctrl Is TextBox Then CType(cctrl, TextBox).Text = KeyValue
                                If TypeOf cctrl Is ComboBox Then CType(cctrl, ComboBox).Text = KeyValue
                                ' Text that CDec cannot convert, or a value outside the control's
                                ' Minimum and Maximum, raises an error. That ends the load through
                                ' ErrorHandler.
                                If TypeOf cctrl Is NumericUpDown Then CType(cctrl, NumericUpDown).Value = CDec(KeyValue)
                            End If
                        Next
                    End If
                Next
            Next
        End If
        ' The button is disabled only for a known level other than "Admin". An empty level leaves
        ' it enabled.
        If strUserLevel <> "Admin" And strUserLevel <> "" Then
            btnUser.Enabled = False
        End If
        ' Runs only when no saved row filled txtCompany. All four boxes are then overwritten from
        ' values under this registry key.
        If txtCompany.Text = "" Then
            txtCompany.Text = GetKeyValue("Software\JalviDex\Shared", "Company")
            txtAddress.Text = GetKeyValue("Software\JalviDex\Shared", "Address")
            txtPhone.Text = GetKeyValue("Software\JalviDex\Shared", "Address2")
            txtDistrict.Text = GetKeyValue("Software\JalviDex\Shared", "District")
        End If
        Dim strChrome As String
        ' Only the exact value "Chrome" ticks chkChrome. Any other value, or no row, leaves the
        ' box as it is.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            strChrome = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString
            If strChrome <> "Chrome" Then
            Else
                chkChrome.Checked = True
            End If
        End If
        ResetChanges(FormChangedComponent1)
ExitHandler:
        Exit Sub
ErrorHandler:
        LogError("frmOptions - frmOptions_Load")
        ReportErrors()
        Resume ExitHandler
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        On Error GoTo ErrorHandler
        ' dtOption is reloaded from ITOptions so the per-control updates below work on current
        ' rows. UpdateDataSet later writes it back with this same query.
        StrSql = "select * from ITOptions"
        dtOption.Clear()
        dtOption = GetTable(StrSql)
        For Each ctrl As Control In Panel1.Controls
            If TypeOf ctrl Is GroupBox Then
                For Each cctrl As Control In ctrl.Controls
                    ' KeyValue is cleared for each control, so a branch that assigns nothing
                    ' passes an empty value.
                    KeyValue = ""
                    Key = Mid(cctrl.Name, 4)
                    ' Every check box goes through this block and the next one, so
                    ' AddUpdateSettingInDB runs twice with the same key. For chkChrome, the first
                    ' call sends an empty value and the second sends True or False. For
                    ' chkPDFFormat, the second block skips its assignment and sends the value set
                    ' here again.
                    If TypeOf cctrl Is CheckBox Then
                        If cctrl.Name = "chkChrome" Then
                        Else
                            If CType(cctrl, CheckBox).Checked = True Then
                                KeyValue = True
                            Else
                                KeyValue = False
                            End If
                        End If
                        AddUpdateSettingInDB(Key, KeyValue)
                    End If
                    If TypeOf cctrl Is CheckBox Then
                        If cctrl.Name = "chkPDFFormat" Then
                        Else
                            If CType(cctrl, CheckBox).Checked = True Then
                                KeyValue = True
                            Else
                                KeyValue = False
                            End If
                        End If
                        AddUpdateSettingInDB(Key, KeyValue)
                    End If
                    If TypeOf cctrl Is TextBox Then
                        KeyValue = CType(cctrl, TextBox).Text
                        AddUpdateSettingInDB(Key, KeyValue)
                    End If
                    If TypeOf cctrl Is ComboBox Then
                        KeyValue = CType(cctrl, ComboBox).Text
                        AddUpdateSettingInDB(Key, KeyValue)
                    End If
                    If TypeOf cctrl Is NumericUpDown Then
                        ' The NumericUpDown value is a Decimal.
                        KeyValue = CType(cctrl, NumericUpDown).Value
                        AddUpdateSettingInDB(Key, KeyValue)
                    End If
                Next
            End If
        Next
        ' Change tracking is reset before Me.Close, so the FormClosing check runs after the reset.
        UpdateDataSet(StrSql, dtOption)
        ResetChanges(FormChangedComponent1)
        ' Updates the shared start-up flag from the check box directly, not from the table.
        If chkSoftwareMaximized.Checked = True Then
            strFormStatus = True
        Else
            strFormStatus = False
        End If
        ' Each shared flag is read back from dtOption after the update. A key with no row gives
        ' the string "False".
        If dtOption.Select("KeyName ='OpenSOIWordPDF'").Length > 0 Then
            strOpenSOIWordPDF = dtOption.Select("KeyName ='OpenSOIWordPDF'")(0)("KeyValue").ToString
        Else
            strOpenSOIWordPDF = "False"
        End If
        If dtOption.Select("KeyName ='LoginIssue'").Length > 0 Then
            strFixedLoginIssue = dtOption.Select("KeyName ='LoginIssue'")(0)("KeyValue").ToString
        Else
            strFixedLoginIssue = "False"
        End If
        If dtOption.Select("KeyName ='ReCal234C'").Length > 0 Then
            strReCal234C = dtOption.Select("KeyName ='ReCal234C'")(0)("KeyValue").ToString
        Else
            strReCal234C = "False"
        End If
        If dtOption.Select("KeyName ='234CReport'").Length > 0 Then
            strReport234C = dtOption.Select("KeyName ='234CReport'")(0)("KeyValue").ToString
        Else
            strReport234C = "False"
        End If
        If dtOption.Select("KeyName ='AOPSC'").Length > 0 Then
            strAOPSC = dtOption.Select("KeyName ='AOPSC'")(0)("KeyValue").ToString
        Else
            strAOPSC = "False"
        End If
        ' The form closes only when every step above succeeds. After an error the handler skips
        ' this line and the form stays open.
        Me.Close()
ExitHandler:
        Exit Sub
ErrorHandler:
        LogError("frmOptions - btnSave_Click")
        ReportErrors()
        Resume ExitHandler
    End Sub
    ''' <summary>
    ''' Shows the default frmMaster instance and raises it above other windows.
    ''' </summary>
    Private Sub btnOpenMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmMaster.Show()
        frmMaster.BringToFront()
    End Sub
    ''' <summary>
    ''' Hover and leave handlers pass the button as sender to the shared MouseHoverEvent and
    ''' MouseLeaveEvent routines.
    ''' </summary>
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnOpenMaster_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' Shows the default frmNotificationReminder instance, so repeated clicks bring the same form
    ''' to the front.
    ''' </summary>
    Private Sub btnDueDateReminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDueDateReminder.Click
        frmNotificationReminder.Show()
        frmNotificationReminder.BringToFront()
    End Sub
    Private Sub btnDueDateReminder_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDueDateReminder.MouseHover
        MouseHoverEvent(sender)
    End Sub

End Class
