' Event handlers for the ITR-2 form: two grids total their amount columns into text boxes,
' clickable labels open reference documents or start a bundled utility, and the login labels pass
' the PAN, date of birth and stored password to a browser form or an automation driver.
' FormatRoman is a helper that builds Roman numerals digit by digit.
Imports FarPoint.Win.Spread
Imports System.IO

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works from the units digit upward, prepending that digit's letters on each pass and moving
    ''' two letters along the string. For example, 14 becomes "IV" on the units pass and "XIV" on
    ''' the tens pass. Anything left after the hundreds becomes leading M's, so 2024 starts with
    ''' "MM".
    ''' </summary>
    Private Function FormatRoman(n As Integer, bytCase As Byte) As String
        Dim strRNumbers As String
        ' Zero has no Roman form, so the digit itself is returned.
        If n = 0 Then Return "0"
        If bytCase = 1 Then
            strRNumbers = "IVXLCDM"
        Else
            strRNumbers = "ivxlcdm"
        End If
        Dim i As Integer, t As Integer, strRoman As String = ""
        t = Math.Abs(n)
        For i = 1 To 5 Step 2
            Select Case t Mod 10
                Case 0 To 3
                    ' PadLeft prepends the unit letter once for each count of the digit (0 to 3
                    ' copies).
                    strRoman = strRoman.PadLeft(t Mod 10 + Len(strRoman), Mid(strRNumbers, i, 1))
                Case 4
                    strRoman = Mid(strRNumbers, i, 2) & strRoman
                Case 5 To 8
                    ' Digits 5 to 8 are the five-letter followed by (digit - 5) unit letters. For
                    ' example, 7 becomes "VII".
                    strRoman = Mid(strRNumbers, i + 1, 1) & strRoman.PadLeft(t Mod 10 - 5 + Len(strRoman), Mid(strRNumbers, i, 1))
                Case 9
                    strRoman = Mid(strRNumbers, i, 1) & Mid(strRNumbers, i + 2, 1) & strRoman
            End Select
            t = t \ 10
        Next i
        strRoman = strRoman.PadLeft(t + Len(strRoman), "M")
        ' Only the absolute value was converted, so the sign is added back here.
        If n < 0 Then strRoman = "-" & strRoman
        Return strRoman
    End Function

    Private Sub txtTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable.TextChanged
    End Sub

    Private Sub Label112_Click(sender As Object, e As EventArgs) Handles Label112.Click
        Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-2/ITR2_Rules_AY_2015-16_V1.2.pdf")
    End Sub

    Private Sub lblDSCUseManual_Click(sender As Object, e As EventArgs) Handles lblDSCUseManual.Click
        Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")
    End Sub

    Private Sub PicDSC_Click(sender As Object, e As EventArgs) Handles PicDSC.Click
        If System.IO.File.Exists(Application.StartupPath & "\DSC_MGMT_UTILITY.jar") Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\DSC_MGMT_UTILITY.jar")
        End If
    End Sub

    Private Sub txtTotalTCS_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTCS.TextChanged
        ' Setting txtTotalTCS from sprTCS_Change fires this handler, so the paid figure follows
        ' the grid total.
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    Private Sub sprTCS_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext Then
            ' Adds one blank row after the last filled row when the user moves past the end of the
            ' grid.
            sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprTCS_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTCS.MouseDown
        ' Records which grid the user last clicked in the form-level activeSpread.
        activeSpread = sprTCS
    End Sub

    Private Sub sprTCS_Change(sender As Object, e As ChangeEventArgs) Handles sprTCS.Change
        Dim VL3 As Short
        ' The total is rebuilt from zero on every edit. Val turns blank or non-numeric cells into
        ' 0, so rows holding 100 and 250.5 total 350.5.
        txtTotalTCS.Text = 0
        For VL3 = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(VL3, 3).Value)
        Next
    End Sub

    Private Sub sprPTI_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPTI.Advance
        If e.AdvanceNext Then
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprPTI_Change(sender As Object, e As ChangeEventArgs) Handles sprPTI.Change
        Dim VL3 As Short
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0
        For VL3 = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            ' Column 4 holds the income and column 5 holds the TDS, and each is summed separately.
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(VL3, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(VL3, 5).Value)
        Next
    End Sub

    Private Sub sprPTI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprPTI.MouseDown
        activeSpread = sprPTI
    End Sub

    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs) Handles lblDITLogin.Click
        My.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text
        If cboStatus.Text = "HUF" Then
            ' An HUF status sends 1 to the browser form, and any other status sends 2.
            My.Forms.frmWebBrowser.lblITR.Text = 1
        Else
            My.Forms.frmWebBrowser.lblITR.Text = 2
        End If
        My.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd
        My.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text
        ' Trim removes the outer spaces when the first or last name is blank.
        My.Forms.frmWebBrowser.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        My.Forms.frmWebBrowser.Show()
        My.Forms.frmWebBrowser.BringToFront()
    End Sub

    Private Sub lblChrome_Click(sender As Object, e As EventArgs) Handles lblChrome.Click
        Dim d As New DriverforAutomation
        ' The return type is passed to the driver as the fixed text "ITR-2", whatever the status.
        d.LoginByChrome(txtPAN.Text, strefilingPwd, mskDOB.Text, "ITR-2")
    End Sub
End Class
