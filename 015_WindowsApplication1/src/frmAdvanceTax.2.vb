' Runs an advance tax calculator window for one assessee. Loading reads the TaxRate table, shifts
' the shared assessment year one year ahead, picks the cess rate and fills the inputs from the
' saved AdvanceTaxCalcDetails row. TextChanged handlers then pass totals upward: sub-fields feed
' head totals, head totals feed gross total income, and gross total feeds taxable income. Closing
' saves when calculation is enabled, puts the shared year back to the index form's selection and
' makes sure a TaxDetails row exists for that year. The shared variables strAY, strAYLeft,
' strAdvAY and dblCessRate tie these steps together.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports MySql.Data.MySqlClient
Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    Private Sub frmAdvanceTax_Load(sender As Object, e As EventArgs)
        ' Any error is logged and reported, then Resume Lend leaves the method; no step after the
        ' failing one runs.
        On Error GoTo L1
        strSql = "Select * From TaxRate"
        dtTaxRate = GetTable(strSql)
        ' DefaultSetting has to run first, because it rewrites strAY to the advance year. The cess
        ' choice and both loads below rely on that shifted year.
        DefaultSetting()
        ' Years are "YYYY-YY" strings of fixed width, so plain string comparison orders them by
        ' year.
        If strAY < "2019-20" Then       ''BEFORE 2018-19 CESS WAS 3%
            dblCessRate = "0.03"
        Else
            dblCessRate = "0.04"
        End If
        LoadAdvanceTax()
        LoadAdvTaxDetails()
        LoadCGBreakUp()
        ' Companies get the 25%, 22% and 15% rate options only from 2018-19 onward.
        If strAY >= "2018-19" And strAssesseeStatus.Contains("Company") Then
            chkTax25Per.Visible = True
            chkTax22Per.Visible = True
            chkTax15Per.Visible = True

        End If
Lend:
        Exit Sub
L1:
        LogError("frmAdvanceTax_Load")
        ReportErrors()
        Resume Lend
    End Sub
    Private Sub frmAdvanceTax_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        ' Saving happens only while btnCalc is enabled.
        If btnCalc.Enabled Then
            SaveData()
        End If
        ' strAY was moved to the advance year at load, so it is reset here from the index form's
        ' combo for code that runs after this window.
        strAY = frmAssesseeIndex.cboAY.Text
        If strAY >= "2019-20" Then       ''BEFORE 2018-19 CESS WAS 3%
            dblCessRate = "0.04"
        Else
            dblCessRate = "0.03"
        End If
        strAYLeft = Strings.Left(strAY, 4)
        ' For example, strAY "2024-25" gives strAYLeft "2024", and "2023" & "-" & "24" makes
        ' strPrevAY "2023-24".
        strPrevAY = (Convert.ToDouble(strAYLeft) - 1).ToString & "-" & Strings.Right(strAYLeft, 2)
        strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & MySqlHelper.EscapeString(strAY) & "'"
        dtTaxDetails = GetTable(strQsql)
        ' If no TaxDetails row exists, one is inserted with only the key columns and the table is
        ' read again, so dtTaxDetails always ends up holding a row.
        If dtTaxDetails.Rows.Count <= 0 Then
            strSql = "insert into TaxDetails(AssesseeNo,AY)values(" & intAssesseeNo.ToString() & ",'" & MySqlHelper.EscapeString(strAY) & "')"
            RunSql(strSql)
            strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & MySqlHelper.EscapeString(strAY) & "'"
            dtTaxDetails = GetTable(strQsql)
        End If
    End Sub
    Private Sub frmAdvanceTax_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Alt+C and Escape close the window, and Alt+V opens the preview.
        If e.Alt = True And e.KeyCode = Keys.C Then
            Me.Close()
        ElseIf (e.Alt = True And e.KeyCode = Keys.V) Then
            TsbPreview_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub
    Private Sub DefaultSetting()
        TextBackColor(Panel1)
        TextBackColor(txtTaxAfterTDS)
        TextBackColor(txtCGIncome)
        TextBackColor(txtOthIncome)
        TextBackColor(txtGrossTotalIncome)
        TextBackColor(txtTax)
        TextBackColor(txtTaxAfterRebate)
        TextBackColor(txtTaxAfterRebate)
        TextBackColor(txtSC)
        TextBackColor(txtCess)
        TextBackColor(txtTaxSC)
        TextBackColor(txtTaxAfterTDS)
        TextBackColor(txtBussIncome)
        TextBackColor(txtRebate)
        TextBackColor(txtTaxableIncome)
        TextBackColor(txtRelief)

        MouseLeaveEvent(btnReport)
        MouseLeaveEvent(btn15Dec)
        MouseLeaveEvent(btn15Mar)
        MouseLeaveEvent(btn15Sep)
        MouseLeaveEvent(btnBP)
        MouseLeaveEvent(btnCG)
        MouseLeaveEvent(btnOS)
        MouseLeaveEvent(btnTax)
        MouseLeaveEvent(btn15Jun)
        MouseLeaveEvent(btnCalc)
        MouseLeaveEvent(btnArrears)
        strAdvAY = (Convert.ToDouble(strAYLeft) + 1).ToString & "-" & Strings.Right((Convert.ToDouble(strAYLeft) + 2).ToString, 2)
        strAY = strAdvAY
        Me.Text = "TaxPro IT- Advance Tax Calculator for AY - " & strAdvAY
        ' The senior-citizen tag appears in the heading only for individuals whose
        ' labSeniorCitizen is not empty.
        If strAssesseeStatus = "Individual" Then
            If labSeniorCitizen <> "" Then
                lblName.Text = strAssesseeName & " (" & strAssesseeStatus & " - " & labSeniorCitizen & ") Advance Tax  (A.Y. " & strAdvAY & ")"
            Else
                lblName.Text = strAssesseeName & " (" & strAssesseeStatus & " ) Advance Tax  (A.Y. " & strAdvAY & ")"
            End If
        Else
            lblName.Text = strAssesseeName & " (" & strAssesseeStatus & " ) Advance Tax  (A.Y. " & strAdvAY & ")"
        End If
        grbArrears.Text = " Arrears Detail for A.Y. " & strAdvAY
        If strAssesseeStatus = "Individual" Then
            txtSalIncome.Enabled = True
            btnArrears.Visible = True
        End If
        ' The regime choice is shown only to Individual and HUF assessees from 2021-22 onward.
        If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
            rdoNewRegime.Visible = True
            rdoOldRegime.Visible = True
            lnkMsg.Visible = True
        End If
        ' A default regime is checked even when the radio buttons stay hidden. From 2024-25 the
        ' default is the new regime.
        If strAY >= "2024-25" Then
            rdoNewRegime.Checked = True
        Else
            rdoOldRegime.Checked = True
        End If

    End Sub
    Private Sub TsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbClose.Click
        ' The flag is cleared before closing so other code can see that the calculator is no
        ' longer active.
        blnAdvTaxCalc = False
        Me.Close()
    End Sub
    Private Sub btnTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTax.Click
        ' The arrow text shows the panel's state. Each time the panel opens, its position and size
        ' are set again.
        If GroupBox7.Visible Then
            GroupBox7.Visible = False
            btnTax.Text = ">>"
        Else
            btnTax.Text = "<<"
            GroupBox7.Location = New System.Drawing.Point(377, 81)
            GroupBox7.Size = New System.Drawing.Point(429, 194)
            GroupBox7.Visible = True
        End If
    End Sub
    Private Sub btnBP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBP.Click
        If GroupBox5.Visible Then
            GroupBox5.Visible = False
            btnBP.Text = ">>"
        Else
            btnBP.Text = "<<"
            GroupBox5.Location = New System.Drawing.Point(336, 97)
            GroupBox5.Size = New System.Drawing.Point(286, 83)
            GroupBox5.Visible = True
        End If
    End Sub
    Private Sub btnOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.Click
        If GroupBox6.Visible Then
            GroupBox6.Visible = False
            btnOS.Text = ">>"
        Else
            btnOS.Text = "<<"
            GroupBox6.Location = New System.Drawing.Point(336, 157)
            GroupBox6.Size = New System.Drawing.Point(307, 130)
            GroupBox6.Visible = True
        End If
    End Sub
    Private Sub btnCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCG.Click
        If grbCapitalGainBreakup.Visible Then
            grbCapitalGainBreakup.Visible = False
            btnCG.Text = ">>"
        Else
            btnCG.Text = "<<"
            grbCapitalGainBreakup.Location = New System.Drawing.Point(25, 209)
            grbCapitalGainBreakup.Size = New System.Drawing.Point(880, 370)
            grbCapitalGainBreakup.Visible = True
        End If
    End Sub

    Private Sub txtSalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalIncome.TextChanged, txtStdDed.TextChanged, txtOthIncome.TextChanged, txtCGIncome.TextChanged, txtBussIncome.TextChanged, txtHPIncome.TextChanged
        ' The standard deduction is set automatically only while rdoTaxdetail is unchecked. From
        ' 2025-26 under the new regime it is capped at 75000. In any other year from 2024-25,
        ' including 2025-26 under the old regime, it is capped at 50000.
        If strAdvAY >= "2025-26" And rdoNewRegime.Checked And rdoTaxdetail.Checked = False Then
            ''2025-26 Standard Deduction 75000
            If Val(txtSalIncome.Text) > 75000 Then
                ' Writing txtStdDed raises this same handler again, because it also handles
                ' txtStdDed.TextChanged. The gross total is recomputed in that pass as well.
                txtStdDed.Text = 75000
            Else
                txtStdDed.Text = Val(txtSalIncome.Text)
            End If
        ElseIf strAdvAY >= "2024-25" And rdoTaxdetail.Checked = False Then
            If Val(txtSalIncome.Text) > 50000 Then
                txtStdDed.Text = 50000
            Else
                txtStdDed.Text = Val(txtSalIncome.Text)
            End If
        End If

        ' For example, salary 600000, business 200000, other sources 10000 and a standard
        ' deduction of 50000 give a gross total of 760000. Changing the gross total then updates
        ' taxable income through txtDedcution_TextChanged.
        txtGrossTotalIncome.Text = Val(txtSalIncome.Text) + Val(txtHPIncome.Text) + Val(txtBussIncome.Text) + Val(txtCGIncome.Text) + Val(txtOthIncome.Text) - Val(txtStdDed.Text)
    End Sub
    Private Sub txtDedcution_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDedcution.TextChanged, txtGrossTotalIncome.TextChanged
        ' Val turns blank or non-numeric text into 0, so an empty deduction leaves taxable income
        ' equal to gross total income.
        txtTaxableIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDedcution.Text)
    End Sub
    Public Sub calcBussInc()
        ' Setting txtBussIncome starts the gross total and taxable income updates.
        txtBussIncome.Text = Val(txtBusinessIncome.Text) + Val(txtSpeculationBusiness.Text)

    End Sub
    Private Sub txtBusinessIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBusinessIncome.TextChanged
        calcBussInc()
    End Sub
    Private Sub txtSpeculationBusiness_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpeculationBusiness.TextChanged
        calcBussInc()
    End Sub
    Public Sub calcIncFrmOthSrc()
        ' Other-source income is the sum of its four parts. Writing it starts the gross total
        ' update.
        txtOthIncome.Text = Val(txtOtherSource.Text) + Val(txtCasualIncome.Text) + Val(txtRaceHorse.Text) + Val(txtClubingIncome.Text)
    End Sub
    Private Sub txtCasualIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCasualIncome.TextChanged
        calcIncFrmOthSrc()
    End Sub

    Private Sub txtOtherSource_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOtherSource.TextChanged
        calcIncFrmOthSrc()
    End Sub
    Private Sub txtRaceHorse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRaceHorse.TextChanged
        calcIncFrmOthSrc()
    End Sub
    Private Sub txtClubingIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClubingIncome.TextChanged
        calcIncFrmOthSrc()
    End Sub
    Private Sub sprCapitalGainBreakUp_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCapitalGainBreakUp.Change
        ' The set-off routine runs before the sheet is read. The total is column 9 of rows 1 to 7,
        ' less the row-9 amounts in columns 2 to 8.
        CGInterHeadSetoff()
        txtCGIncome.Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 9).Value) + _
        Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 9).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 9).Value) + _
        Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 9).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 9).Value) + _
        Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 9).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 9).Value) - _
        (Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 2).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 3).Value) + _
         Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 4).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 5).Value + _
         Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 6).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 7).Value) + _
        Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 8).Value)))
    End Sub
    Private Sub sprAdvanceTax_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAdvanceTax.MouseDown
        ' activeSpread records which grid the context-menu insert and delete items act on.
        activeSpread = sprAdvanceTax
    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        InsertRows(activeSpread)
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        DeleteRows(activeSpread)
    End Sub
    Private Sub sprAdvanceTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAdvanceTax.KeyDown
        ' Key value 46 is the Delete key, so pressing it removes rows from the active grid.
        If e.KeyValue = 46 Then
            DeleteRows(activeSpread)
        End If

    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim dlg As New SaveFileDialog
        dlg.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' Index 2 preselects "All files". ".xls" is always appended to the chosen name when
        ' saving.
        dlg.FilterIndex = 2
        dlg.RestoreDirectory = True
        dlg.FileName = "Advance Tax Report"
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only the paid-details grid is exported.
            sprPaidDetails.SaveExcel(dlg.FileName + ".xls", IncludeHeaders.BothCustomOnly)
            ShowMessage("File Exported Successfully")
        End If
    End Sub
    ''' <summary>
    ''' Reads the saved row for the current assessee and strAY, which is the advance year at load
    ''' time. Each text box assignment can start the TextChanged updates. txtBussIncome and
    ''' txtOthIncome are therefore recomputed from their parts after those parts load.
    ''' txtTaxableIncome is loaded after the incomes and deduction, so the stored value replaces the
    ''' recomputed one.
    ''' </summary>
    Private Sub LoadAdvanceTax()
        On Error GoTo L1
        Dim dtAdvTax As New DataTable
        ' With no saved row, the fields keep their designer values.
        strSql = "Select * from AdvanceTaxCalcDetails where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & MySqlHelper.EscapeString(strAY.ToString()) & "'"
        dtAdvTax = GetTable(strSql)
        If dtAdvTax.Rows.Count > 0 Then
            txtSalIncome.Text = dtAdvTax.Rows(0).Item("SalaryIncome").ToString()
            txtHPIncome.Text = dtAdvTax.Rows(0).Item("HPIncome").ToString()
            txtBussIncome.Text = dtAdvTax.Rows(0).Item("BusinessIncome").ToString()
            txtBusinessIncome.Text = dtAdvTax.Rows(0).Item("BusinessProfession").ToString()
            txtSpeculationBusiness.Text = dtAdvTax.Rows(0).Item("SpeculationBusiness").ToString()
            txtCGIncome.Text = dtAdvTax.Rows(0).Item("CGIncome").ToString()
            txtOtherSource.Text = dtAdvTax.Rows(0).Item("OtherSourceIncome").ToString()
            txtCasualIncome.Text = dtAdvTax.Rows(0).Item("CasualIncome").ToString()
            txtRaceHorse.Text = dtAdvTax.Rows(0).Item("RaceHorseIncome").ToString()
            txtClubingIncome.Text = dtAdvTax.Rows(0).Item("ClubingIncome").ToString()
            txtDedcution.Text = dtAdvTax.Rows(0).Item("Dedcution").ToString()
            txtAgri.Text = dtAdvTax.Rows(0).Item("AgriIncome").ToString()
            txtTaxableIncome.Text = dtAdvTax.Rows(0).Item("TaxableIncome").ToString()
            txtTax.Text = dtAdvTax.Rows(0).Item("Tax").ToString()
            txtRebate.Text = dtAdvTax.Rows(0).Item("Rebate").ToString()
            txtRelief.Text = dtAdvTax.Rows(0).Item("Relief").ToString()
            txtTaxAfterRebate.Text = dtAdvTax.Rows(0).Item("TaxAfterRebate").ToString()
            txtSC.Text = dtAdvTax.Rows(0).Item("SC").ToString()
            txtCess.Text = dtAdvTax.Rows(0).Item("Cess").ToString()
            txtTDS.Text = dtAdvTax.Rows(0).Item("TDS").ToString()
            txtTaxAfterTDS.Text = dtAdvTax.Rows(0).Item("TaxAfterTDS").ToString()
            txtAdvTax15Jun.Text = dtAdvTax.Rows(0).Item("AdvTax15Jun").ToString()
            txtAdvTax15Sep.Text = dtAdvTax.Rows(0).Item("AdvTax15Sep").ToString()
            txtAdvTax15Dec.Text = dtAdvTax.Rows(0).Item("AdvTax15Dec").ToString()
            txtAdvTax15Mar.Text = dtAdvTax.Rows(0).Item("AdvTax15Mar").ToString()
            ' In the tax-details sheet, column 1 holds income and column 2 holds tax. Rows 1 to 4
            ' are winnings, short-term capital gains, regular income and NRI income. Rows 6 and 7
            ' are listed securities and other assets. Rows 5 and 8 are not filled.
            sprTaxDetails_Sheet1.Cells(1, 1).Value = dtAdvTax.Rows(0).Item("WinningIncome").ToString()
            sprTaxDetails_Sheet1.Cells(1, 2).Value = dtAdvTax.Rows(0).Item("WinningTax").ToString()
            sprTaxDetails_Sheet1.Cells(2, 1).Value = dtAdvTax.Rows(0).Item("STCGIncome").ToString()
            sprTaxDetails_Sheet1.Cells(2, 2).Value = dtAdvTax.Rows(0).Item("STCGTax").ToString()
            sprTaxDetails_Sheet1.Cells(3, 1).Value = dtAdvTax.Rows(0).Item("RegularIncome").ToString()
            sprTaxDetails_Sheet1.Cells(3, 2).Value = dtAdvTax.Rows(0).Item("RegularTax").ToString()
            sprTaxDetails_Sheet1.Cells(4, 1).Value = dtAdvTax.Rows(0).Item("NRIIncome").ToString()
            sprTaxDetails_Sheet1.Cells(4, 2).Value = dtAdvTax.Rows(0).Item("NRITax").ToString()
            sprTaxDetails_Sheet1.Cells(6, 1).Value = dtAdvTax.Rows(0).Item("ListedSecIncome").ToString()
            sprTaxDetails_Sheet1.Cells(6, 2).Value = dtAdvTax.Rows(0).Item("ListedSecTax").ToString()
            sprTaxDetails_Sheet1.Cells(7, 1).Value = dtAdvTax.Rows(0).Item("OthAssestIncome").ToString()
            sprTaxDetails_Sheet1.Cells(7, 2).Value = dtAdvTax.Rows(0).Item("OthAssetTax").ToString()
            If strAY >= "2025-26" Then ''section 112A income added
                ' Rows 9 and 10 are filled only for years where these columns are read.
                sprTaxDetails_Sheet1.Cells(9, 1).Value = dtAdvTax.Rows(0).Item("LTCG125Income").ToString()
                sprTaxDetails_Sheet1.Cells(9, 2).Value = dtAdvTax.Rows(0).Item("LTCG125Tax").ToString()
                sprTaxDetails_Sheet1.Cells(10, 1).Value = dtAdvTax.Rows(0).Item("STCG20Income").ToString()
                sprTaxDetails_Sheet1.Cells(10, 2).Value = dtAdvTax.Rows(0).Item("STCG20Tax").ToString()
            End If
        End If
Lend:
    Exit Sub
L1:
    ' The handler logs and reports the failure, then exits through Lend. Any fields already filled
    ' keep their loaded values.
    LogError("FrmAdvanceTax - LoadAdvanceTax()")
    ReportErrors()
    Resume Lend
    End Sub
End Class
