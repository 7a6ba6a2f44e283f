' Handlers on frmITR_U that pass the selected return to an external TaxPro ITeR executable or to
' frmTaxDetail. The return button first checks the combo choice and calls PicSave_Click. It can
' then end running copies of the executable and works out a mode letter from the licence state and
' the ITRU row count. Finally it starts the executable for the assessment year, passing the year,
' assessee number, form and mode as arguments. The statement button calls PicSave_Click and then
' forwards to frmTaxDetail's handler. Both use form-level state such as strAY, intAssesseeNo,
' dtOption and LicenseType.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class frmITR_U

    Private Sub btnReturnOfIncome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturnOfIncome.Click
        Dim strVersion As String

        If cboReturn.Text = "" Then
            ShowErrorMessage("Please select applicable ITRU after that click here.")
            Exit Sub
        End If
        ' Val gives 0 for blank or non-numeric text, so the confirmation only appears for a
        ' positive tax due figure. Answering No stops before PicSave_Click runs or anything is
        ' launched.
        If Val(txtITRUTaxDue.Text) > 0 Then
            If ShowDialogMSG("Return Showing Tax Payable,are you sure want to open ITR") = Windows.Forms.DialogResult.No Then Exit Sub
        End If
        ' The form's own save button handler runs with no sender before any external program
        ' starts, the same order the statement button uses.
        Call PicSave_Click(Nothing, Nothing)
        strVersion = ""
        ' strVersion first holds the MulInstance option value. Unless it is exactly "True", copies
        ' of the matching executable that are already running are killed before a new one is
        ' started.
        If dtOption.Select("KeyName ='MulInstance'").Length > 0 Then
            strVersion = dtOption.Select("KeyName ='MulInstance'")(0).Item("KeyValue").ToString
        End If
        If strVersion <> "True" Then
            Select Case strAY
                ' Case Is >= tests are checked top to bottom on strings of the same yyyy-yy shape,
                ' so the newest band must come first. For example, "2019-20" fails the first test
                ' and matches the second, ending the 2018 executable. The launch below uses the
                ' same bands.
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
        ' strVersion is reset and reused as the mode letter sent as the last argument. An e-filing
        ' licence counts only when LicenseAY is at least the first four characters of strAY, such
        ' as "2022" for "2022-23". blnNotGenXML then chooses D over P.
        strVersion = ""
        If (LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_W_EFILING_GL) And _
            LicenseAY >= Microsoft.VisualBasic.Left(strAY, 4) Then
            If blnNotGenXML Then
                strVersion = "D"
            Else
                strVersion = "P"
            End If
        ElseIf LicenseType = License_Type.LIC_FREE_VERSION And blnClient Then
            strVersion = "FC"
        ElseIf LicenseType = License_Type.LIC_FREE_VERSION Then
            strVersion = "F"
        ElseIf LicenseType = License_Type.DEMO_ACTIVE Then
            strVersion = "P"
        Else
            strVersion = "D"
        End If
        ' Any mode other than P becomes P while the ITRU table holds fewer than six rows. For
        ' example, a free licence with 4 rows still gets P, but with 6 or more rows the
        ' licence-based letter stays.
        If strVersion <> "P" Then
            StrSql = "Select count(*) from ITRU"
            If Val(GetSqlvalue(StrSql, Nothing).ToString) < 6 Then strVersion = "P"
        End If

        ' Arguments are space-separated as year, assessee number, form and mode, for example
        ' "2022-23 15 ITR3U P". A combo value not listed in the band's cases starts nothing.
        If strAY >= "2021-22" Then
            Select Case cboReturn.Text
                Case "ITR1U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR1U" & " " & strVersion)
                Case "ITR2U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR2U" & " " & strVersion)
                Case "ITR3U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR3U" & " " & strVersion)
                Case "ITR4U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR4U" & " " & strVersion)
                Case "ITR5U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR5U" & " " & strVersion)
                Case "ITR6U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR6U" & " " & strVersion)
                Case "ITR7U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR7U" & " " & strVersion)
            End Select
        ElseIf strAY >= "2018-19" Then
            Select Case cboReturn.Text
                Case "ITR1U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR1U" & " " & strVersion)
                Case "ITR2U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR2U" & " " & strVersion)
                Case "ITR3U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR3U" & " " & strVersion)
                Case "ITR4U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR4U" & " " & strVersion)
                Case "ITR5U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR5U" & " " & strVersion)
                Case "ITR6U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR6U" & " " & strVersion)
                Case "ITR7U"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " " & "ITR7U" & " " & strVersion)
            End Select
        Else
            Select Case cboReturn.Text
                Case "ITR-1"
                    ' Older years use hyphenated form names and insert an IT token, giving for
                    ' example "2017-18 15 IT ITR-4S D".
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " " & "IT ITR-1 " & strVersion)
                Case "ITR-2A"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe", strAY & " " & intAssesseeNo.ToString & " " & "IT ITR-2A " & strVersion)
                Case "ITR-2"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe", strAY & " " & intAssesseeNo.ToString & " " & "IT ITR-2 " & strVersion)
                Case "ITR-3"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " " & "IT ITR-3 " & strVersion)
                Case "ITR-4"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " " & "IT ITR-4 " & strVersion)
                Case "ITR-4S"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " " & "IT ITR-4S " & strVersion)
                Case "ITR-5"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " " & "IT ITR-5 " & strVersion)
                Case "ITR-6"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " " & "IT ITR-6 " & strVersion)
                Case "ITR-7"
                    Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " " & "IT ITR-7 " & strVersion)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Calls this form's save handler first, then hands the statement to frmTaxDetail's handler
    ''' with no sender or event arguments.
    ''' </summary>
    Private Sub btnStatementOfIncome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatementOfIncome.Click
        Call PicSave_Click(Nothing, Nothing)
        frmTaxDetail.btnStatementOfIncome_Click(Nothing, Nothing)
    End Sub

End Class
