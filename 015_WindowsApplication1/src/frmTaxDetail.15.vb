' Launches the external return-preparation program for the current assessee from the tax detail
' form. The click handler first saves any pending edits. If validation errors were flagged, it may
' send the user to the error list instead. Unless the multi-instance option is "True", it closes
' running copies of the helper program for the assessment-year band. It then chooses a version
' code from the license state and starts the executable for that band, passing the year, assessee
' number, return form and version code. Everything it reads is shared state kept outside this
' file: strAY, dtOption, the license fields and the flags.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs as a fixed sequence: save, error check, process cleanup, version code,
    ''' CheckITRManually, then launch. Any exception stops the remaining steps and goes to the error
    ''' logger.
    ''' </summary>
    Private Sub btnReturnOfIncome_Click(sender As Object, e As EventArgs) Handles btnReturnOfIncome.Click
        Try
            ' Saves only when edits are pending. The flag is cleared afterwards so a second click
            ' does not save again. If SaveData throws, the flag stays True and control jumps to
            ' the Catch.
            If blnTaxDetailsItemChanged = True Then
                SaveData()
                blnTaxDetailsItemChanged = False
            End If

            ' Only a Yes answer opens the error list and stops here. Any other answer carries on
            ' and launches the program even though errors were found.
            If blnErrorFound = True Then
                If ShowDialogMSG("Error Found in Validation.Do you want to check error list.") = DialogResult.Yes Then
                    frmErrorValidationMsg.Show()
                    frmErrorValidationMsg.BringToFront()
                    Exit Sub
                End If
            End If

            Dim strMulInstance As String = ""
            ' The option table is queried twice with the same filter. If the key is missing,
            ' strMulInstance stays empty, which counts as "not True", so existing instances are
            ' closed.
            If dtOption.Select("KeyName ='MulInstance'").Length > 0 Then
                strMulInstance = dtOption.Select("KeyName ='MulInstance'")(0)("KeyValue").ToString
            End If
            If strMulInstance <> "True" Then
                ' The Case Is tests compare strings character by character, so the first case that
                ' matches wins and the bands must stay in descending order. Example: "2023-24"
                ' fails >= "2024-25" but passes >= "2021-22", so the 2021 program is closed. Years
                ' "2025-26" and later fall into the first band, which matches the launch section
                ' below, where those years also start the 2024 executable.
                Select Case strAY
                    Case Is >= "2024-25"
                        ' GetProcessesByName takes the process name without ".exe". It returns an
                        ' empty array when nothing is running, so the loop simply does nothing.
                        For Each p As Process In Process.GetProcessesByName("TaxPro ITeR 2024")
                            ' If Kill throws, for example because the process has already exited
                            ' or access is denied, the Catch below runs and no program is
                            ' launched.
                            p.Kill()
                        Next
                    Case Is >= "2021-22"
                        For Each p As Process In Process.GetProcessesByName("TaxPro ITeR 2021")
                            p.Kill()
                        Next
                    Case Is >= "2018-19"
                        For Each p As Process In Process.GetProcessesByName("TaxPro ITeR 2018")
                            p.Kill()
                        Next
                    Case Else
                        For Each p As Process In Process.GetProcessesByName("TaxPro ITeR 2015")
                            p.Kill()
                        Next
                End Select
            End If

            ' Version code passed as the last launch argument: "P" or "D" for e-filing licenses
            ' covering this year, "FC" for a free client, "F" for free, "P" for an active demo,
            ' and "D" for every other license state.
            Dim sDefaultVersion As String = ""
            ' LicenseAY is checked against the first four characters of strAY, e.g. "2024-25"
            ' gives "2024". Because the condition uses Or rather than OrElse, both license-type
            ' tests are always evaluated.
            If (LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_W_EFILING_GL) And LicenseAY >= Microsoft.VisualBasic.Left(strAY, 4) Then
                ' Inside the e-filing branch, blnNotGenXML chooses between "D" and "P".
                If blnNotGenXML = True Then
                    sDefaultVersion = "D"
                Else
                    sDefaultVersion = "P"
                End If
            ElseIf LicenseType = License_Type.LIC_FREE_VERSION And blnClient = True Then
                sDefaultVersion = "FC"
            ElseIf LicenseType = License_Type.LIC_FREE_VERSION Then
                sDefaultVersion = "F"
            ElseIf LicenseType = License_Type.DEMO_ACTIVE Then
                sDefaultVersion = "P"
            Else
                sDefaultVersion = "D"
            End If

            ' Runs after the version code is fixed and before any program is started. An exception
            ' here also stops the launch.
            CheckITRManually()

            ' The three newest bands all start "TaxPro ITeR 2024.exe" with the same arguments.
            ' Example: strAY "2025-26", assessee 17, ITR-2, code "P" gives the argument string
            ' "2025-26 17 ITR-2 P".
            If strAY >= "2026-27" Then
                ' A return form that is not listed matches no Case, so nothing is launched and no
                ' message is shown.
                Select Case cboReturn.Text
                    Case "ITR-1"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & sDefaultVersion)
                    Case "ITR-2"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & sDefaultVersion)
                    Case "ITR-3"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & sDefaultVersion)
                    Case "ITR-4"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & sDefaultVersion)
                    Case "ITR-5"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & sDefaultVersion)
                    Case "ITR-6"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & sDefaultVersion)
                    Case "ITR-7"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & sDefaultVersion)
                End Select

            ElseIf strAY >= "2025-26" Then
                Select Case cboReturn.Text
                    Case "ITR-1"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & sDefaultVersion)
                    Case "ITR-2"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & sDefaultVersion)
                    Case "ITR-3"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & sDefaultVersion)
                    Case "ITR-4"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & sDefaultVersion)
                    Case "ITR-5"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & sDefaultVersion)
                    Case "ITR-6"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & sDefaultVersion)
                    Case "ITR-7"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & sDefaultVersion)
                End Select
            ElseIf strAY >= "2024-25" Then
                ' Same form list and argument layout as the bands above, still using the 2024
                ' executable.
                Select Case cboReturn.Text
                    Case "ITR-1"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & sDefaultVersion)
                    Case "ITR-2"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & sDefaultVersion)
                    Case "ITR-3"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & sDefaultVersion)
                    Case "ITR-4"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & sDefaultVersion)
                    Case "ITR-5"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & sDefaultVersion)
                    Case "ITR-6"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & sDefaultVersion)
                    Case "ITR-7"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & sDefaultVersion)
                End Select
            ElseIf strAY >= "2021-22" Then
                ' Years from "2021-22" up to, but not including, "2024-25" go to the 2021
                ' executable.
                Select Case cboReturn.Text
                    Case "ITR-1"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & sDefaultVersion)
                    Case "ITR-2"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & sDefaultVersion)
                    Case "ITR-3"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & sDefaultVersion)
                    Case "ITR-4"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & sDefaultVersion)
                    Case "ITR-5"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & sDefaultVersion)
                    Case "ITR-6"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & sDefaultVersion)
                    Case "ITR-7"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & sDefaultVersion)
                End Select
            ElseIf strAY >= "2018-19" Then
                ' Years from "2018-19" up to, but not including, "2021-22" go to the 2018
                ' executable.
                Select Case cboReturn.Text
                    Case "ITR-1"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & sDefaultVersion)
                    Case "ITR-2"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & sDefaultVersion)
                    Case "ITR-3"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & sDefaultVersion)
                    Case "ITR-4"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & sDefaultVersion)
                    Case "ITR-5"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & sDefaultVersion)
                    Case "ITR-6"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & sDefaultVersion)
                    Case "ITR-7"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & sDefaultVersion)
                End Select
            Else
                ' Every year that sorts below "2018-19", including an empty strAY, ends up here.
                ' This band also accepts the forms ITR-2A and ITR-4S, which the newer bands do not
                ' list.
                Select Case cboReturn.Text
                    Case "ITR-1"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & sDefaultVersion)
                    Case "ITR-2A"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-2A " & sDefaultVersion)
                    Case "ITR-2"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & sDefaultVersion)
                    Case "ITR-3"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & sDefaultVersion)
                    Case "ITR-4"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & sDefaultVersion)
                    Case "ITR-4S"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-4S " & sDefaultVersion)
                    Case "ITR-5"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & sDefaultVersion)
                    Case "ITR-6"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & sDefaultVersion)
                    Case "ITR-7"
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & sDefaultVersion)
                End Select
            End If

        Catch ex As Exception
            ' Records which handler failed, then reports the errors. Steps after the failing one,
            ' including the launch, do not run.
            ClsError.LogError("frmTaxDetail - btnReturnOfIncome_Click")
            ClsError.ReportErrors()
        End Try
    End Sub
End Class
