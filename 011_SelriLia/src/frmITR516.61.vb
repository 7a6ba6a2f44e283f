' Event handlers for a tax-return form built on FarPoint Spread grids and a tab control. Each
' schedule grid calls MaximiseSpread when it gains focus and MinimisedSprad when it loses focus,
' and a mouse press on some grids stores that grid in the form-level activeSpread field. Change
' events rebuild schedule totals into text boxes, and clicking a tab locks or unlocks
' capital-gains rows according to the residential-status combo box. Other handlers open published
' documents, start a local utility, pass login details to a browser form or an automation driver,
' and a helper formats integers as Roman numerals.
Partial Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter and Leave handlers come in pairs for each grid, so any grid passed to MaximiseSpread
    ''' on entry is passed to MinimisedSprad when focus leaves; a new grid needs both handlers to
    ''' behave like the others.
    ''' </summary>
    Private Sub sprITR2SchFAE_Enter(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAE.Enter

        MaximiseSpread(sprITR2SchFAE)

    End Sub

    Private Sub sprITR2SchFAE_Leave(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAE.Leave

        MinimisedSprad(sprITR2SchFAE)

    End Sub

    ''' <summary>
    ''' Records this grid in the shared activeSpread field; in this file only FAE, FAF, FAG and
    ''' sprPTI set it on mouse down, so clicking another grid leaves the earlier value in place.
    ''' </summary>
    Private Sub sprITR2SchFAE_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAE.MouseDown

        activeSpread = sprITR2SchFAE

    End Sub

    Private Sub sprITR2SchFAF_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAF.MouseDown

        activeSpread = sprITR2SchFAF

    End Sub

    Private Sub sprITR2SchFAG_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAG.MouseDown

        activeSpread = sprITR2SchFAG

    End Sub

    Private Sub sprSchITR2FAA_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchITR2FAA.Leave

        MinimisedSprad(sprSchITR2FAA)

    End Sub

    Private Sub sprSchITR2FAA_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchITR2FAA.Enter

        MaximiseSpread(sprSchITR2FAA)

    End Sub
    Private Sub sprITR2SchFAB_Enter(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAB.Enter

        MaximiseSpread(sprITR2SchFAB)

    End Sub

    Private Sub sprITR2SchFAB_Leave(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAB.Leave

        MinimisedSprad(sprITR2SchFAB)

    End Sub

    Private Sub sprITR2SchFAC_Enter(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAC.Enter

        MaximiseSpread(sprITR2SchFAC)

    End Sub

    Private Sub sprITR2SchFAC_Leave(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAC.Leave

        MinimisedSprad(sprITR2SchFAC)

    End Sub
    Private Sub sprITR2SchFAD_Enter(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAD.Enter

        MaximiseSpread(sprITR2SchFAD)

    End Sub

    Private Sub sprITR2SchFAD_Leave(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAD.Leave

        MinimisedSprad(sprITR2SchFAD)

    End Sub
    Private Sub sprITR2SchFAF_Enter(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAF.Enter

        MaximiseSpread(sprITR2SchFAF)

    End Sub

    Private Sub sprITR2SchFAF_Leave(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAF.Leave

        MinimisedSprad(sprITR2SchFAF)

    End Sub
    
    Private Sub sprITR2SchFAG_Enter(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAG.Enter

        MaximiseSpread(sprITR2SchFAG)

    End Sub

    Private Sub sprITR2SchFAG_Leave(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAG.Leave

        MinimisedSprad(sprITR2SchFAG)

    End Sub

    ''' <summary>
    ''' Builds a Roman numeral by taking decimal digits from right to left, with bytCase 1 giving
    ''' upper case and any other value lower case; e.g. 1994 gives "IV", then "XCIV", then "CMXCIV",
    ''' and the leftover 1 thousand adds "M" for "MCMXCIV".
    ''' </summary>
    Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
        Const cSVU As String = "IVXLCDM"
        Const cSVL As String = "ivxlcdm"

        Dim sv As String
        Dim nv As Integer
        Dim PV As Integer
        Dim PosNo As Integer

        ' Zero is handled before the digit loop, which would otherwise return an empty string.
        If (n = 0) Then
            ' no zero in Roman numbers
            FormatRoman = "0"
            ' must return here because algorithm mismatches for zero
            Exit Function
        End If

        ' set up string variable to use depending on requested case
        If (bytCase = 1) Then
            sv = cSVU
        Else
            sv = cSVL
        End If

        ' The numeral is built from the magnitude only, and the sign is added back at the end, so
        ' -14 becomes "-XIV".
        nv = System.Math.Abs(n)

        ' prepare output to start from scratch
        FormatRoman = ""
        ' set up counter for each position in the number  1 - ones  3 - tens  5 - hundreds
        PosNo = 1

        ' PosNo steps through 1, 3 and 5, so the loop always runs exactly three times for ones,
        ' tens and hundreds; it indexes the one-letter at PosNo, the five-letter at PosNo+1 and
        ' the ten-letter at PosNo+2.
        Do
            ' get the next position (from right to left) in the number I'm formatting
            PV = nv Mod 10

            ' truncate nv, dividing by 10
            nv = nv \ 10

            Select Case PV
                ' PadLeft places PV copies of the one-letter in front of what has been built so
                ' far, e.g. PV=3 in the ones place turns "" into "III"; PV=0 adds nothing.
                Case 0 To 3
                    ' value to format is between 0 and 3,
                    ' so add that number of "<current position character>" to
                    ' the starting point of the Roman representation string
                    FormatRoman = FormatRoman.PadLeft(PV + Len(FormatRoman), Mid(sv, PosNo, 1))
                ' Mid takes two letters, the one-letter and then the five-letter, giving "IV",
                ' "XL" or "CD".
                Case 4
                    ' value to format is 4
                    ' so add "< number representing 5 at this position> < current position character>" to
                    ' the start of the Roman representation string
                    FormatRoman = Mid(sv, PosNo, 2) + FormatRoman
                ' Puts the five-letter first and then PV-5 one-letters, e.g. PV=7 in the tens
                ' place with "IV" already built gives "LXXIV".
                Case 5 To 8
                    ' value to format is 5 to 8 inclusive,
                    ' so add "< number representing 5 at this position>" and (number minus 5 "< current position character>"
                    ' to the start of the Roman representation string
                    FormatRoman = Mid(sv, PosNo + 1, 1) + FormatRoman.PadLeft(PV - 5 + Len(FormatRoman), Mid(sv, PosNo, 1))
                ' Pairs the one-letter with the ten-letter of the same place, giving "IX", "XC" or
                ' "CM".
                Case 9
                    ' value to format is 9, so add <current position character> <current position character, 2 on>
                    ' and the < number representing 5 at this position>
                    ' to the start of the Roman representation string
                    FormatRoman = Mid(sv, PosNo, 1) + Mid(sv, PosNo + 2, 1) + FormatRoman
            End Select

            ' we are done with this position, so remember to look at the next,
            ' so add 2 to the counter
            PosNo = PosNo + 2
        Loop While PosNo <= 5

        ' we only handle numbers up to 3999 (note the use of 'M' in the bits above
        ' so, we may have some number > 1000 left over (probably not unless n was > 3999).
        ' Add enough "M"s to make up the rest of the string
        FormatRoman = FormatRoman.PadLeft(nv + Len(FormatRoman), "M"c)

        ' and don't forget our sign (if any)
        If (n < 0) Then FormatRoman = "-" + FormatRoman
    End Function

    ''' <summary>
    ''' Row locking runs only when a tab is clicked and only for tab index 13 (short-term sheet) or
    ''' 14 (long-term sheet), so a later change of residential status takes effect the next time
    ''' that tab is clicked.
    ''' </summary>
    Private Sub TabControl1_Click(sender As System.Object, e As System.EventArgs) Handles TabControl1.Click

        ' The test is an exact string match; any other text, empty text included, takes the
        ' unlocking branch.
        If cboResStatus.Text = "Non-Resident" Then
            If TabControl1.SelectedIndex = 13 Then
                ' Short-term rows 29, 30, 32, 34 to 40 and 57 are locked; rows 31 and 33 are left
                ' as they are.
                sprSTCG_Sheet1.Rows(29).Locked = True
                sprSTCG_Sheet1.Rows(30).Locked = True
                sprSTCG_Sheet1.Rows(32).Locked = True
                sprSTCG_Sheet1.Rows(34).Locked = True
                sprSTCG_Sheet1.Rows(35).Locked = True
                sprSTCG_Sheet1.Rows(36).Locked = True
                sprSTCG_Sheet1.Rows(37).Locked = True
                sprSTCG_Sheet1.Rows(38).Locked = True
                sprSTCG_Sheet1.Rows(39).Locked = True
                sprSTCG_Sheet1.Rows(40).Locked = True
                sprSTCG_Sheet1.Rows(57).Locked = True
            End If
            If TabControl1.SelectedIndex = 14 Then
                ' Long-term rows 41 to 45, 47 to 54 and 69 are locked; row 46 is left as it is.
                sprLTCG_Sheet1.Rows(41).Locked = True
                sprLTCG_Sheet1.Rows(42).Locked = True
                sprLTCG_Sheet1.Rows(43).Locked = True
                sprLTCG_Sheet1.Rows(44).Locked = True
                sprLTCG_Sheet1.Rows(45).Locked = True
                sprLTCG_Sheet1.Rows(47).Locked = True
                sprLTCG_Sheet1.Rows(48).Locked = True
                sprLTCG_Sheet1.Rows(49).Locked = True
                sprLTCG_Sheet1.Rows(50).Locked = True
                sprLTCG_Sheet1.Rows(51).Locked = True
                sprLTCG_Sheet1.Rows(52).Locked = True
                sprLTCG_Sheet1.Rows(53).Locked = True
                sprLTCG_Sheet1.Rows(54).Locked = True
                sprLTCG_Sheet1.Rows(69).Locked = True
            End If
        Else
            ' The unlocking branch lists the same rows as the locking branch, so both lists must
            ' be changed together or some rows would stay locked after the status changes.
            If TabControl1.SelectedIndex = 13 Then
                sprSTCG_Sheet1.Rows(29).Locked = False
                sprSTCG_Sheet1.Rows(30).Locked = False
                sprSTCG_Sheet1.Rows(32).Locked = False
                sprSTCG_Sheet1.Rows(34).Locked = False
                sprSTCG_Sheet1.Rows(35).Locked = False
                sprSTCG_Sheet1.Rows(36).Locked = False
                sprSTCG_Sheet1.Rows(37).Locked = False
                sprSTCG_Sheet1.Rows(38).Locked = False
                sprSTCG_Sheet1.Rows(39).Locked = False
                sprSTCG_Sheet1.Rows(40).Locked = False
                sprSTCG_Sheet1.Rows(57).Locked = False
            End If
            If TabControl1.SelectedIndex = 14 Then
                sprLTCG_Sheet1.Rows(41).Locked = False
                sprLTCG_Sheet1.Rows(42).Locked = False
                sprLTCG_Sheet1.Rows(43).Locked = False
                sprLTCG_Sheet1.Rows(44).Locked = False
                sprLTCG_Sheet1.Rows(45).Locked = False
                sprLTCG_Sheet1.Rows(47).Locked = False
                sprLTCG_Sheet1.Rows(48).Locked = False
                sprLTCG_Sheet1.Rows(49).Locked = False
                sprLTCG_Sheet1.Rows(50).Locked = False
                sprLTCG_Sheet1.Rows(51).Locked = False
                sprLTCG_Sheet1.Rows(52).Locked = False
                sprLTCG_Sheet1.Rows(53).Locked = False
                sprLTCG_Sheet1.Rows(54).Locked = False
                sprLTCG_Sheet1.Rows(69).Locked = False
            End If
        End If
    End Sub


    Private Sub Label112_Click(sender As System.Object, e As System.EventArgs) Handles Label112.Click

    End Sub

    ''' <summary>
    ''' Opens the utility's user manual through the shell, which hands the link to the default
    ''' handler.
    ''' </summary>
    Private Sub lblDSCUseManual_Click(sender As System.Object, e As System.EventArgs) Handles lblDSCUseManual.Click

        System.Diagnostics.Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")

    End Sub

    Private Sub PicDSC_Click(sender As System.Object, e As System.EventArgs) Handles PicDSC.Click

        ' The utility is started only if it is in the application's startup folder; if it is
        ' missing, the click does nothing and shows no message.
        If System.IO.File.Exists(Application.StartupPath + "\DSC_MGMT_UTILITY.jar") Then
            System.Diagnostics.Process.Start(Application.StartupPath + "\DSC_MGMT_UTILITY.jar")
        End If

    End Sub

    ''' <summary>
    ''' Opens the published validation rules document through the shell.
    ''' </summary>
    Private Sub Label351_Click(sender As System.Object, e As System.EventArgs) Handles Label351.Click
        System.Diagnostics.Process.Start("https://incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-5/ITR5_Rules_AY_2015-16_V1.3.pdf")
    End Sub

    ''' <summary>
    ''' The total is rebuilt from scratch on every change: it is reset to 0 and then column 1 of
    ''' rows 0 to NonEmptyRowCount-1 is added up, with Val turning empty or non-numeric cells into
    ''' 0, e.g. 100, empty and 250 give 350.
    ''' </summary>
    Private Sub sprSchICDS_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchICDS.Change

        txtSchICDSTotal.Text = 0

        For i As Int16 = 0 To sprSchICDS_Sheet1.NonEmptyRowCount - 1
            txtSchICDSTotal.Text = Val(txtSchICDSTotal.Text) + Val(sprSchICDS_Sheet1.Cells(i, 1).Value)
        Next

    End Sub

    ''' <summary>
    ''' When the user advances past the current cell, one row is inserted at index NonEmptyRowCount,
    ''' just after the filled rows, so there is always room for another entry.
    ''' </summary>
    Private Sub sprPTI_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPTI.Advance

        If e.AdvanceNext Then
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If

    End Sub

    ''' <summary>
    ''' Both totals are reset and rebuilt together from columns 4 and 5, with the text boxes used as
    ''' running accumulators through Val.
    ''' </summary>
    Private Sub sprPTI_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPTI.Change

        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0

        For i As Int16 = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(i, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(i, 5).Value)
        Next

    End Sub
    Private Sub sprPTI_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPTI.MouseDown

        activeSpread = sprPTI

    End Sub

    ''' <summary>
    ''' Copies date of birth, password, PAN and organisation name into the browser form's labels
    ''' before it is shown; the audited flag is set only when the 44AB answer is exactly "Yes".
    ''' </summary>
    Private Sub lblDITLogin_Click(sender As System.Object, e As System.EventArgs) Handles lblDITLogin.Click

        frmWebBrowser.lblDOB.Text = mskDOB.Text
        frmWebBrowser.lblITR.Text = 7
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        frmWebBrowser.lblName.Text = txtOrgName.Text

        If cboSec44ABabYesNo.Text = "Yes" Then
            frmWebBrowser.lblAudited.Text = 1
        End If

        ' Show followed by BringToFront means that an instance of the form that is already open
        ' comes to the front and is not left behind this form.
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()

    End Sub

    ''' <summary>
    ''' A new automation driver is created on each click and given PAN, stored password, date of
    ''' birth and the fixed return type "ITR-5".
    ''' </summary>
    Private Sub lblChrome_Click(sender As System.Object, e As System.EventArgs) Handles lblChrome.Click

        Dim objITR2AutoDriver As New DriverforAutomation

        objITR2AutoDriver.LoginByChrome(txtPAN.Text, strefilingPwd, mskDOB.Text, "ITR-5")

    End Sub


    Private Sub TabPage1_Click(sender As System.Object, e As System.EventArgs) Handles TabPage1.Click

    End Sub

End Class
