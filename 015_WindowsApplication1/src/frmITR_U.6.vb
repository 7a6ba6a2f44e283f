' Handles the updated-return tab of this form. It saves and checks the entered data, then launches
' an external filing executable picked by assessment year, passing a form code and a version flag
' derived from the licence. It also pre-fills head-of-income totals from the computed tax details.
' The handlers share form state set elsewhere, such as strAY, intAssesseeNo, dtOption,
' dtTaxDetails and the licence fields. Several of them call PicSave_Click first, so the stored
' record matches the screen before anything else reads it; tab navigation moves between ITRTab
' pages 1 and 2.
Partial Public Class frmITR_U
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves before checking the validation sheet, so the record is stored even when the user then
    ''' declines to continue. Any non-empty row on the sheet counts as an error and asks for
    ''' confirmation, and answering No stops before any process is killed or started.
    ''' </summary>
    Private Sub btnReturnOfIncome_Click(sender As System.Object, e As System.EventArgs) Handles btnReturnOfIncome.Click
        Call CheckValidationError()
        Call PicSave_Click(Nothing, Nothing)

        If sprValidation_Sheet1.NonEmptyRowCount > 0 Then
            If ShowDialogMSG("Error found in validation.Do you want to open  " & cboReturn.Text) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Dim ostrMulInstance As String = "", strVersion As String = ""

        '1.1 Check for Multi instance open options
        If dtOption.Select("KeyName ='MulInstance'").Length > 0 Then
            ' Only the first matching option row is used, and only the exact text "True" keeps
            ' other instances running. A missing option leaves the value empty, so running
            ' instances are closed.
            ostrMulInstance = dtOption.Select("KeyName ='MulInstance'")(0).Item("KeyValue").ToString
        End If
        Dim proceslst2 As Process()
        '2.1 close running instances of ITER
        If ostrMulInstance <> "True" Then
            ' strAY is compared as text against fixed year labels, so the cases must stay in
            ' descending order because the first true case wins. For example "2023-24" fails >=
            ' "2024-25" but passes >= "2021-22", so only the 2021 executable is closed, the same
            ' one the launch below starts.
            Select Case strAY
                Case Is >= "2024-25"    ' kill previous ITER 2024
                    ' GetProcessesByName takes the process name without ".exe", and Kill ends each
                    ' match at once without letting it save its own data.
                    proceslst2 = Process.GetProcessesByName("GalreRen ITeR 2024")
                    For Each proc As Process In proceslst2
                        proc.Kill()
                    Next
                Case Is >= "2021-22"    ' kill previous ITER 2021
                    proceslst2 = Process.GetProcessesByName("GalreRen ITeR 2021")
                    For Each proc As Process In proceslst2
                        proc.Kill()
                    Next
                Case Is >= "2018-19"    ' kill previous ITER 2018
                    proceslst2 = Process.GetProcessesByName("GalreRen ITeR 2018")
                    For Each proc As Process In proceslst2
                        proc.Kill()
                    Next
                Case Else    ' kILL previous ITER 2015
                    proceslst2 = Process.GetProcessesByName("GalreRen ITeR 2015")
                    For Each proc As Process In proceslst2
                        proc.Kill()
                    Next
            End Select
        End If

        '2. check for license type and assign value to 'strVersion'
        strVersion = ""
        ' The licence year is compared as text with the first four characters of strAY, e.g.
        ' "2024" for "2024-25". An e-filing licence gives "P" only once the zip has been generated
        ' (blnNotGenXML False), otherwise "D". A free licence gives "FC" for a client and "F"
        ' otherwise, an active demo gives "P", and anything else gives "D".
        If (LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_W_EFILING_GL) And LicenseAY >= Strings.Left(strAY, 4) Then
            If blnNotGenXML = True Then  'Not Generated Zip
                strVersion = "D"
            Else  'Generated Zip
                strVersion = "P"
            End If
        ElseIf LicenseType = License_Type.LIC_FREE_VERSION And blnClient = True Then
            strVersion = "FC"
        ElseIf LicenseType = License_Type.LIC_FREE_VERSION Then
            strVersion = "F"
        ElseIf LicenseType = License_Type.DEMO_ACTIVE Then
            strVersion = "P"
        Else
            strVersion = "D"
        End If
        '2. with fewer than 6 records the PRO version is used
        If strVersion <> "P" Then
            ' Any version other than "P" is raised to "P" while the ITRU table holds fewer than
            ' six rows: a count of 5 gives "P", a count of 6 keeps the value chosen above. Val
            ' turns a non-numeric result into 0, which also gives "P".
            StrSql = "Select count(*) from ITRU"
            If Val(Connect.GetSqlvalue(StrSql, Nothing).ToString) < 6 Then
                strVersion = "P"
            End If
        End If

        ' Uses the same descending year bands as the kill step. The arguments are space-separated
        ' as year, assessee number, form code and version, e.g. "2024-25 17 ITR2U P". A form text
        ' not listed in the band's cases starts nothing and shows no message.
        If strAY >= "2024-25" Then

            Select Case cboReturn.Text
                Case Is = "ITR1U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR1U " & strVersion)
                Case Is = "ITR2U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR2U " & strVersion)
                Case Is = "ITR3U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR3U " & strVersion)
                Case Is = "ITR4U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR4U " & strVersion)
                Case Is = "ITR5U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR5U " & strVersion)
                Case Is = "ITR6U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR6U " & strVersion)
                Case Is = "ITR7U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2024.exe", strAY & " " & intAssesseeNo.ToString & " ITR7U " & strVersion)
            End Select
        ElseIf strAY >= "2021-22" Then

            Select Case cboReturn.Text
                Case Is = "ITR1U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " ITR1U " & strVersion)
                Case Is = "ITR2U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " ITR2U " & strVersion)
                Case Is = "ITR3U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " ITR3U " & strVersion)
                Case Is = "ITR4U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " ITR4U " & strVersion)
                Case Is = "ITR5U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " ITR5U " & strVersion)
                Case Is = "ITR6U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " ITR6U " & strVersion)
                Case Is = "ITR7U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " ITR7U " & strVersion)
            End Select

        ElseIf strAY >= "2018-19" Then

            Select Case cboReturn.Text
                Case Is = "ITR1U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " ITR1U " & strVersion)
                Case Is = "ITR2U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " ITR2U " & strVersion)
                Case Is = "ITR3U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " ITR3U " & strVersion)
                Case Is = "ITR4U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " ITR4U " & strVersion)
                Case Is = "ITR5U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " ITR5U " & strVersion)
                Case Is = "ITR6U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " ITR6U " & strVersion)
                Case Is = "ITR7U"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " ITR7U " & strVersion)
            End Select

        Else

            ' Years before 2018-19 use hyphenated form names and send an extra "IT" token before
            ' the form code, so the argument list has five parts instead of four.
            Select Case cboReturn.Text
                Case Is = "ITR-1"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-1 " & strVersion)
                Case Is = "ITR-2A"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2015.exe", strAY & " " & intAssesseeNo.ToString & " IT ITR-2A " & strVersion)
                Case Is = "ITR-2"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2015.exe", strAY & " " & intAssesseeNo.ToString & " IT ITR-2 " & strVersion)
                Case Is = "ITR-3"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-3 " & strVersion)
                Case Is = "ITR-4"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-4 " & strVersion)
                Case Is = "ITR-4S"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-4S " & strVersion)
                Case Is = "ITR-5"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-5 " & strVersion)
                Case Is = "ITR-6"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-6 " & strVersion)
                Case Is = "ITR-7"
                    Process.Start(Application.StartupPath & "\GalreRen ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-7 " & strVersion)
            End Select


        End If

    End Sub

    ''' <summary>
    ''' Saves first so the statement built by frmTaxDetail reads the current data, then reuses that
    ''' form's handler through its default instance.
    ''' </summary>
    Private Sub btnStatementOfIncome_Click(sender As System.Object, e As System.EventArgs) Handles btnStatementOfIncome.Click
        Call PicSave_Click(Nothing, Nothing)
        frmTaxDetail.btnStatementOfIncome_Click(Nothing, Nothing)
    End Sub

    Private Sub linkITRUtaxpayment_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkITRUtaxpayment.LinkClicked
        'Item 140 tax paid and verification (add tab)
        ITRTab.SelectedIndex = 2
    End Sub

    Private Sub cboITRUField139_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboITRUField139.SelectedIndexChanged

    End Sub

    Private Sub picCloseITRU_Click(sender As System.Object, e As System.EventArgs) Handles picCloseITRU.Click
        ' Switches back to the tab page at index 1; the close image only changes the selected tab
        ' and discards nothing.
        ITRTab.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Reads only the first row of dtTaxDetails, so that table must hold at least one row when Yes
    ''' is chosen, or Rows(0) throws. Val turns blank or non-numeric cells into 0.
    ''' </summary>
    Private Sub Fillheadofincome_Click(sender As System.Object, e As System.EventArgs) Handles Fillheadofincome.Click
        Dim dblSalIncome As Double, dblBusIncome As Double, dblOthIncome As Double
        Dim dblCasualIncome As Double, dblRaceHorsesProfit As Double, dblClubbingIncome As Double
        Dim dblSpeculationProfit As Double, dblHPIncome As Double, dblSpecifiedProfit As Double

        Dim dblSTCG111A As Double, dblSTCG30 As Double, dblSTCGOther As Double
        Dim dblLTCGAfterSetOff As Double, dblTaxBeforeDet As Double

        If ShowDialogMSG("Do you wants to fill Head of Income details from Computation in Part B-ATI pt.no.1.(A) Head of income under which additional income is being returned as per Updated Return ?" & vbCrLf & vbCrLf & "Select 'Yes' if 'Return previously not filed' ") = Windows.Forms.DialogResult.Yes Then
            dblSalIncome = Val(dtTaxDetails.Rows(0)("SalIncome").ToString)
            dblHPIncome = Val(dtTaxDetails.Rows(0)("HPIncome").ToString)
            dblBusIncome = Val(dtTaxDetails.Rows(0)("BussIncome").ToString)
            dblSpeculationProfit = Val(dtTaxDetails.Rows(0)("SpeculationProfit").ToString)
            dblSpecifiedProfit = Val(dtTaxDetails.Rows(0)("SpecifiedProfit").ToString)
            ' The two short-term figures are added before the clamp below, so a loss in one
            ' offsets a gain in the other: 8000 and -3000 give 5000.
            dblSTCG111A = Val(dtTaxDetails.Rows(0)("STCG111A").ToString) + Val(dtTaxDetails.Rows(0)("STCG20").ToString)
            dblSTCG30 = Val(dtTaxDetails.Rows(0)("STCG30").ToString)
            dblSTCGOther = Val(dtTaxDetails.Rows(0)("STCGOther").ToString)
            dblLTCGAfterSetOff = Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)
            dblTaxBeforeDet = Val(dtTaxDetails.Rows(0)("TaxBeforeDet").ToString)
            dblOthIncome = Val(dtTaxDetails.Rows(0)("OthIncome").ToString) ' rest apint,deposite interest,other bank interest,dividend sp.7
            dblCasualIncome = Val(dtTaxDetails.Rows(0)("CasualIncome").ToString)
            dblRaceHorsesProfit = Val(dtTaxDetails.Rows(0)("RaceHorsesProfit").ToString)
            dblClubbingIncome = Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString)

            ' Each figure is clamped at zero before summing, so losses never reduce a head:
            ' business 10000, speculation -2000 and specified 500 give 10500. IIf returns Object,
            ' so the sums use late-bound numeric addition and the result is written as text.
            txtITRUSal.Text = IIf(dblSalIncome > 0, dblSalIncome, 0)
            txtITRUHP.Text = IIf(dblHPIncome > 0, dblHPIncome, 0)
            txtITRUBP.Text = IIf(dblBusIncome > 0, dblBusIncome, 0) + IIf(dblSpeculationProfit > 0, dblSpeculationProfit, 0) + IIf(dblSpecifiedProfit > 0, dblSpecifiedProfit, 0)
            ' The capital gains head adds TaxBeforeDet alongside the short- and long-term gains,
            ' each clamped at zero in the same way.
            txtITRUCG.Text = IIf(dblSTCG111A > 0, dblSTCG111A, 0) + IIf(dblSTCG30 > 0, dblSTCG30, 0) + IIf(dblSTCGOther > 0, dblSTCGOther, 0) + IIf(dblLTCGAfterSetOff > 0, dblLTCGAfterSetOff, 0) + IIf(dblTaxBeforeDet > 0, dblTaxBeforeDet, 0)
            txtITRUOS.Text = IIf(dblOthIncome > 0, dblOthIncome, 0) + IIf(dblCasualIncome > 0, dblCasualIncome, 0) + IIf(dblRaceHorsesProfit > 0, dblRaceHorsesProfit, 0) + IIf(dblClubbingIncome > 0, dblClubbingIncome, 0)
        End If
    End Sub

    Private Sub ChkReducarfwd_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkRedTaxcredit.CheckedChanged, ChkReduDepr.CheckedChanged, ChkReducarfwd.CheckedChanged
        ' One handler serves all three checkboxes, so the combo is enabled while any of them is
        ' ticked. When none is, its text is cleared as well, so no earlier choice stays with the
        ' return.
        If ChkReducarfwd.Checked = True Or ChkReduDepr.Checked = True Or ChkRedTaxcredit.Checked = True Then
            cboITRUTaxcredit.Enabled = True
        Else
            cboITRUTaxcredit.Enabled = False
            cboITRUTaxcredit.Text = ""
        End If
    End Sub

    Private Sub Label53_Click(sender As System.Object, e As System.EventArgs) Handles Label53.Click
        ' Opens the updated-return tutorial document through the shell's default handler; Label94
        ' below opens the same document.
        Process.Start("https://incometaxindia.gov.in/tutorials/51.updated-return.pdf")
    End Sub

    Private Sub Label94_Click(sender As System.Object, e As System.EventArgs) Handles Label94.Click
        Process.Start("https://incometaxindia.gov.in/tutorials/51.updated-return.pdf")
    End Sub

End Class
