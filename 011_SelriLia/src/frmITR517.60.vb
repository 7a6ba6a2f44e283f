' Event handlers for a return-entry form built on FarPoint Spread grids. When the user advances
' past the last cell, a grid gains a row. A grid expands while it has focus and shrinks when focus
' leaves, and a mouse press records that grid in activeSpread. Change handlers rebuild their
' totals from zero on every edit, summing grid columns through Val so blank or non-numeric cells
' count as zero. Tab clicks lock or unlock fixed capital-gains rows by residential status, and
' labels and pictures open documents, start login helpers or launch programs using values from the
' form.
Imports FarPoint.Win.Spread
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed as the password to both login paths below; nothing shown here assigns it.
    ''' </summary>
    Dim strefilingPwd As String

    ''' <summary>
    ''' AdvanceNext is true when the user moves forward from the last cell, so the grid grows one
    ''' row at a time as entries are added.
    ''' </summary>
    Private Sub sprBusinessActivity_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBusinessActivity.Advance
        If e.AdvanceNext = True Then
            'add row to the end of the spread
            sprBusinessActivity_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Focus entering a grid expands it through MaximiseSpread, and the matching Leave handler
    ''' shrinks it again, so each grid is large only while it is being edited.
    ''' </summary>
    Private Sub sprITR2SchFAE_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAE.Enter
        MaximiseSpread(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAE.Leave
        MinimisedSprad(sprITR2SchFAE)
    End Sub

    ''' <summary>
    ''' Recording the pressed grid in activeSpread lets any code that reads activeSpread act on the
    ''' grid the user last clicked, not on a fixed one.
    ''' </summary>
    Private Sub sprITR2SchFAE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAE.MouseDown
        activeSpread = sprITR2SchFAE
    End Sub

    Private Sub sprITR2SchFAF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAF.MouseDown
        activeSpread = sprITR2SchFAF
    End Sub

    Private Sub sprITR2SchFAG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAG.MouseDown
        activeSpread = sprITR2SchFAG
    End Sub

    Private Sub sprSchITR2FAA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchITR2FAA.Leave
        MinimisedSprad(sprSchITR2FAA)

    End Sub

    Private Sub sprSchITR2FAA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchITR2FAA.Enter
        MaximiseSpread(sprSchITR2FAA)

    End Sub

    Private Sub sprITR2SchFAB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAB.Enter
        MaximiseSpread(sprITR2SchFAB)
    End Sub

    Private Sub sprITR2SchFAB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAB.Leave
        MinimisedSprad(sprITR2SchFAB)
    End Sub

    Private Sub sprITR2SchFAC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAC.Enter
        MaximiseSpread(sprITR2SchFAC)
    End Sub

    Private Sub sprITR2SchFAC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAC.Leave
        MinimisedSprad(sprITR2SchFAC)
    End Sub

    Private Sub sprITR2SchFAD_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAD.Enter
        MaximiseSpread(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAD.Leave
        MinimisedSprad(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAF.Enter
        MaximiseSpread(sprITR2SchFAF)
    End Sub

    Private Sub sprITR2SchFAF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAF.Leave
        MinimisedSprad(sprITR2SchFAF)
    End Sub

    Private Sub sprITR2SchFAG_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAG.Enter
        MaximiseSpread(sprITR2SchFAG)
    End Sub

    Private Sub sprITR2SchFAG_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAG.Leave
        MinimisedSprad(sprITR2SchFAG)
    End Sub
    ''' <summary>
    ''' Builds the Roman numeral one decimal digit at a time: units, then tens, then hundreds, each
    ''' prefixed to what is already built, with the remaining thousands added last as repeated M.
    ''' Zero returns "0", and a negative n is converted from its absolute value and then prefixed
    ''' with "-".
    ''' </summary>
    Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
        If n = 0 Then
            FormatRoman = "0"
        Else
            'First given value can be 1, 10, 100 or 1000, (1,2,3),(4),(5,6,7,8), (9). 
            'Group by these values 
            'We can have 1000 for M 
            'And we can have 3000 for MMM 
            'then no other unit occurs 
            'All other numbers must contain digits 
            'Represent with digits
            'Find roman digit for group 5, 6, 8 and loops to add I to the right (for x.2 and x.3 
            'or to the left (for 4 and for 9) 
            'Find roman digit for groups 1, 2, 3 and 10, 20, 30 or 100, 200, 300 or 1000, 2000,3000 
            'by looping to add I, X or C to the right.   
            'Groups 4 and 5 can only be both lower case or both upper case, not mixed. 
            'Implement in this program by lowercasing them together. 
            Dim strRoman As String, s As String
            Dim i As Integer
            'bytCase  1 = Upper,   2 = lower 
            If bytCase = 1 Then
                ' Letters are ordered so that, for loop step i, Mid(s, i, 1) is the one, Mid(s, i
                ' + 1, 1) the five and Mid(s, i + 2, 1) the ten of the current decimal place.
                strRoman = "IVXLCDM"
            Else
                ' Any bytCase other than 1 selects lower case. The thousands pad further down
                ' always uses upper-case M whatever the case.
                strRoman = "ivxlcdm"
            End If
            s = strRoman
            Dim GroupDigit As Integer
            Dim intRest As Integer
            FormatRoman = ""
            intRest = Math.Abs(n)
            ' i takes the values 1, 3 and 5, which select the I/V/X, X/L/C and C/D/M letter
            ' triples for units, tens and hundreds in that order.
            For i = 1 To 5 Step 2
                GroupDigit = intRest Mod 10
                intRest = intRest \ 10
                Select Case GroupDigit
                    Case 0 To 3
                        ' PadLeft to GroupDigit plus the current length prepends GroupDigit copies
                        ' of the one-letter, for example a tens digit 3 before "V" gives "XXXV". A
                        ' digit of 0 adds nothing.
                        FormatRoman = FormatRoman.PadLeft(GroupDigit + Len(FormatRoman), CChar(Mid(s, i, 1)))
                    Case 4
                        FormatRoman = Mid(s, i, 2) & FormatRoman
                    Case 5 To 8
                        ' Prepends GroupDigit - 5 one-letters and then the five-letter. For a
                        ' units digit of 7, "" is padded to "II" and then becomes "VII".
                        FormatRoman = Mid(s, i + 1, 1) & FormatRoman.PadLeft(GroupDigit - 5 + Len(FormatRoman), CChar(Mid(s, i, 1)))
                    Case 9
                        FormatRoman = Mid(s, i, 1) & Mid(s, i + 2, 1) & FormatRoman
                End Select
            Next
            ' Whatever is left after three digits is the thousands count. It is prepended as that
            ' many M letters with no upper bound, so 5000 gives five Ms. Trace for 1994: units 4
            ' gives "IV", tens 9 gives "XCIV", hundreds 9 gives "CMXCIV", and the remaining 1
            ' gives "MCMXCIV".
            FormatRoman = FormatRoman.PadLeft(intRest + Len(FormatRoman), "M"c)
            If n < 0 Then FormatRoman = "-" & FormatRoman
        End If
    End Function

    
    ''' <summary>
    ''' Lock state is applied only when the tab control is clicked and only to the sheet of the tab
    ''' selected at that moment. Changing the residential status alone does not update the rows
    ''' until the tab is clicked again.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        'If Individual and his Residential status is Non Resident then Section 50  C Spread Must be LOCK
        'otherwise not necessory
        If cboResStatus.Text = "Non-Resident" Then
            ' Tab 13 holds the short-term grid. The row indexes here must mirror the unlock branch
            ' below, or a row locked once would stay locked after the status changes.
            If TabControl1.SelectedIndex = 13 Then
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
            ' Tab 14 holds the long-term grid, with its own row set that is mirrored in the unlock
            ' branch.
            If TabControl1.SelectedIndex = 14 Then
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

    Private Sub Label112_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label112.Click

    End Sub

    Private Sub lblDSCUseManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDSCUseManual.Click
        ' Opens a web document with the system's default handler for the address.
        Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")
    End Sub
    Private Sub PicDSC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicDSC.Click
        ' The helper is started only if the jar file sits in the application's startup folder. If
        ' it is absent the click does nothing and shows no message.
        If System.IO.File.Exists(Application.StartupPath & "\DSC_MGMT_UTILITY.jar") Then
            Process.Start(Application.StartupPath & "\DSC_MGMT_UTILITY.jar")
        End If
    End Sub

    Private Sub Label351_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label351.Click
        Process.Start("https://incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-5/ITR5_Rules_AY_2015-16_V1.3.pdf")
    End Sub

    ''' <summary>
    ''' The total is reset to 0 and then rebuilt from column 1 of rows 0 through NonEmptyRowCount -
    ''' 1, so edits and deletions are always reflected rather than accumulated.
    ''' </summary>
    Private Sub sprSchICDS_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchICDS.Change
        txtSchICDSTotal.Text = 0
        Dim rowno As Int16
        For rowno = 0 To sprSchICDS_Sheet1.NonEmptyRowCount - 1
            txtSchICDSTotal.Text = Val(txtSchICDSTotal.Text) + Val(sprSchICDS_Sheet1.Cells(rowno, 1).Value)

        Next

    End Sub


    Private Sub sprPTI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPTI.Advance
        If e.AdvanceNext = True Then
            'add row to the end of the spread
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Two running totals are rebuilt on each change: column 4 feeds the income box and column 5
    ''' feeds the TDS box, over the same row range.
    ''' </summary>
    Private Sub sprPTI_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPTI.Change
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0
        Dim rowno As Int16 = 0
        For rowno = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(rowno, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(rowno, 5).Value)

        Next
    End Sub

    Private Sub sprPTI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPTI.MouseDown
        activeSpread = sprPTI
    End Sub

    Private Sub lblDITLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDITLogin.Click
        ' Fills the browser form's labels with the login details and return type 5 before showing
        ' it. The form is shown and brought forward, so repeated clicks reuse the same instance.
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        frmWebBrowser.lblITR.Text = 5
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        frmWebBrowser.lblName.Text = txtOrgName.Text
        ' lblAudited is set to 1 only when the combo reads "Yes". Otherwise it keeps whatever
        ' value it already had.
        If cboSec44ABabYesNo.Text = "Yes" Then
            frmWebBrowser.lblAudited.Text = 1
        End If
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
    End Sub
    Private Sub lblChrome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblChrome.Click
        ' Hands PAN, password, date of birth and the "ITR-5" return label to the automation
        ' driver, which performs the login itself.
        Dim drv As New DriverforAutomation
        drv.LoginByChrome(txtPAN.Text, strefilingPwd, mskDOB.Text, "ITR-5")
    End Sub

    ''' <summary>
    ''' Both surcharge boxes share this handler, so editing either one refreshes the total. For
    ''' example, 100 and 25 give 125.
    ''' </summary>
    Private Sub txtSurcharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged, txtSur25.TextChanged
        txtTotSurcharge.Text = Val(txtSurcharge.Text) + Val(txtSur25.Text)
    End Sub

    Private Sub sprOtherGross_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherGross.Change
        Dim rowno As Int16
        ' Row 7 of column 1 holds the sum of rows 1 through 6. It is written back into the grid
        ' before the grand total is built, because that total reads row 7.
        sprOtherGross_Sheet1.Cells(7, 1).Value = Val(sprOtherGross_Sheet1.Cells(1, 1).Value) + Val(sprOtherGross_Sheet1.Cells(2, 1).Value) + Val(sprOtherGross_Sheet1.Cells(3, 1).Value) + Val(sprOtherGross_Sheet1.Cells(4, 1).Value) + Val(sprOtherGross_Sheet1.Cells(5, 1).Value) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value)
        txtOtherGrossIncome.Text = 0

        ' This loop reads the separate sprOSOther grid, rows 1 through NonEmptyRowCount, and adds
        ' column 1 of each to the running total.
        For rowno = 1 To sprOSOther_Sheet1.NonEmptyRowCount
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(rowno, 1).Value)
        Next
        ' The grand total adds the row-7 subtotal and row 0 of sprOtherGross. Row 0 is also copied
        ' on its own to the lotteries box, and row 7 to the 115BBE box.
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(7, 1).Value) + Val(sprOtherGross_Sheet1.Cells(0, 1).Value)
        txtWinningFromLotteries.Text = Val(sprOtherGross_Sheet1.Cells(0, 1).Value)
        txtOS115BBE.Text = Val(sprOtherGross_Sheet1.Cells(7, 1).Value)
    End Sub

    ''' <summary>
    ''' EditChange fires while a cell is still being typed in, so the summary cell (37, 5) of
    ''' sprSchBP follows each keystroke. That cell is reset to 0 and then rebuilt from column 1 of
    ''' every row up to NonEmptyRowCount - 1.
    ''' </summary>
    Private Sub sprBPSec_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBPSec.EditChange
        Dim intCount As Int16
        sprSchBP_Sheet1.Cells(37, 5).Text = 0
        For intCount = 0 To sprBPSec_Sheet1.NonEmptyRowCount - 1
            sprSchBP_Sheet1.Cells(37, 5).Text = Val(sprSchBP_Sheet1.Cells(37, 5).Value) + Val(sprBPSec_Sheet1.Cells(intCount, 1).Value)

        Next
    End Sub
    Private Sub sprBankForeign_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBankForeign.MouseDown
        activeSpread = sprBankForeign
    End Sub

    Private Sub sprSchICDS_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchICDS.Advance
        If e.AdvanceNext = True Then
            'add row to the end of the spread
            sprSchICDS_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchICDS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchICDS.MouseDown
        activeSpread = sprSchICDS
    End Sub

    Private Sub sprExempt_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprExempt.Advance
        If e.AdvanceNext = True Then
            'add row to the end of the spread
            sprExempt_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The exempt-income total is rebuilt from column 1 of rows 0 through NonEmptyRowCount - 1 on
    ''' every change.
    ''' </summary>
    Private Sub sprExempt_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprExempt.Change
        Dim rowno As Int16
        txtOtherExemptIncome.Text = 0

        For rowno = 0 To sprExempt_Sheet1.NonEmptyRowCount - 1
            txtOtherExemptIncome.Text = Val(txtOtherExemptIncome.Text) + Val(sprExempt_Sheet1.Cells(rowno, 1).Value)
        Next
    End Sub

    Private Sub picFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFin.Click
        ' Starts an executable from the startup folder, passing the financial year, the assessee
        ' number, "Fin" and a mode flag. The flag is "P" when LicenseType is "P" and "D" for any
        ' other licence type.
        If LicenseType = "P" Then
            Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " Fin P")
        Else
            Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " Fin D")
        End If
    End Sub

End Class
