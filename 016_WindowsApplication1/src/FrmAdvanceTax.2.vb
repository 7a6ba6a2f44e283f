' Advance-tax calculator form: on load it moves the working assessment year one year past the
' selected one, picks the cess rate, and fills the income boxes, the tax-detail grid, the
' capital-gain grid and the paid-challan grid from rows saved for that year. TextChanged handlers
' are chained, so an edit flows from the component boxes to the head totals, then to gross total
' income, then to taxable income. Module-level state such as strAY, strAYLeft, strAdvAY,
' dblCessRate, StrSql and activeSpread is read and written here. Order matters: DefaultSetting
' must run before the loaders, and closing saves before it resets strAY to the index form's year.
Imports FarPoint.Win.Spread

Partial Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Errors anywhere in loading are logged and reported, then the sub exits without finishing the
    ''' remaining steps.
    ''' </summary>
    Private Sub frmAdvanceTax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler
        StrSql = "Select * From TaxRate"
        dtTaxRate = Connect.GetTable(StrSql)
        ' DefaultSetting rewrites strAY to the advance year, so the cess choice and all three
        ' loaders below work on that year and not on the one picked in the index form.
        Call DefaultSetting()
        ' The years are compared as "YYYY-YY" text, which orders them like the years while both
        ' sides keep that format; e.g. "2018-19" gives 0.03 and "2019-20" gives 0.04.
        If strAY < "2019-20" Then
            dblCessRate = "0.03"
        Else
            dblCessRate = "0.04"
        End If
        Call LoadAdvanceTax()
        Call LoadAdvTaxDetails()
        Call LoadCGBreakUp()
        ' Contains lets any status text that includes "Company" qualify, from 2018-19 onward.
        If strAY >= "2018-19" And strAssesseeStatus.Contains("Company") Then
            chkTax25Per.Visible = True
        End If
ExitHandler:
        Exit Sub
ErrHandler:
        ClsError.LogError("frmAdvanceTax_Load")
        ClsError.ReportErrors()
        Resume ExitHandler
    End Sub

    Private Sub frmAdvanceTax_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Saving happens first, while strAY still holds the advance year, because the lines below
        ' reset it.
        If btnCalc.Enabled Then Call SaveData()

        ' Restores the year selected in the index form, undoing the shift made in DefaultSetting.
        strAY = frmAssesseeIndex.cboAY.Text
        If strAY < "2019-20" Then
            dblCessRate = "0.03"
        Else
            dblCessRate = "0.04"
        End If

        strAYLeft = Microsoft.VisualBasic.Left(strAY, 4)

        ' The previous year is built from the first four characters; e.g. "2023-24" gives
        ' strAYLeft "2023" and strPrevAY "2022-23".
        strPrevAY = (Convert.ToDouble(strAYLeft) - 1).ToString & "-" & Microsoft.VisualBasic.Right(strAYLeft, 2)

        strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"

        dtTaxDetails = Connect.GetTable(strQsql)

        ' A TaxDetails row must exist for this assessee and year; when none is found, a row with
        ' only the keys is inserted and re-read so dtTaxDetails holds it.
        If dtTaxDetails.Rows.Count > 0 Then
        Else
            StrSql = "insert into TaxDetails(AssesseeNo,AY)values(" & intAssesseeNo.ToString & ",'" & strAY & "')"
            Connect.RunSql(StrSql)
            strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"

            dtTaxDetails = Connect.GetTable(strQsql)
        End If


    End Sub

    Private Sub frmAdvanceTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Alt+C and Escape close the form; Alt+V opens the preview.
        If e.Alt = True AndAlso e.KeyCode = Keys.C Then
            Close()
        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.V Then
            TsbPreview_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            Close()
        End If

    End Sub

    Private Sub DefaultSetting()
        ' Styles the computed boxes and the buttons, then derives the advance year and sets the
        ' controls that depend on status and year.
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

        ' Adds one year to strAYLeft; e.g. strAYLeft "2023" gives strAdvAY "2024-25".
        strAdvAY = (Convert.ToDouble(strAYLeft) + 1).ToString & "-" & Microsoft.VisualBasic.Right((Convert.ToDouble(strAYLeft) + 2).ToString, 2)
        ' From here on every query keyed on strAY in this form targets the advance year.
        strAY = strAdvAY
        Me.Text = "TaxPro IT- Advance Tax Calculator for AY - " & strAdvAY

        ' The senior-citizen tag is shown only for individuals whose labSeniorCitizen is
        ' non-empty.
        If strAssesseeStatus = "Individual" Then
            If labSeniorCitizen <> "" Then
                lblName.Text = strAssesseeName & " (" & strAssesseeStatus & " - " & labSeniorCitizen & ") " & "Advance Tax " & " (A.Y. " & strAdvAY & ")"
            Else
                lblName.Text = strAssesseeName & " (" & strAssesseeStatus & " ) " & "Advance Tax " & " (A.Y. " & strAdvAY & ")"
            End If
        Else
            lblName.Text = strAssesseeName & " (" & strAssesseeStatus & " ) " & "Advance Tax " & " (A.Y. " & strAdvAY & ")"
        End If

        grbArrears.Text = " Arrears Detail for A.Y. " & strAdvAY

        ' Salary entry and the arrears button are offered to individuals only.
        If strAssesseeStatus = "Individual" Then
            txtSalIncome.Enabled = True
            btnArrears.Visible = True

        End If

        ' The regime choice is shown only to individuals and HUFs from 2021-22 on.
        If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
            rdoNewRegime.Visible = True
            rdoOldRegime.Visible = True
            lnkMsg.Visible = True
        End If
        ' This default is set whatever the status, so a radio button is checked even when it stays
        ' hidden.
        If strAY >= "2024-25" Then
            rdoNewRegime.Checked = True
        Else
            rdoOldRegime.Checked = True
        End If
    End Sub

    Private Sub TsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbClose.Click
        ' blnAdvTaxCalc is cleared before Close, which still runs the FormClosing save logic.
        blnAdvTaxCalc = False
        Me.Close()
    End Sub

    'Incomes
    Private Sub btnTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTax.Click
        ' Each button toggles its panel: the arrow text shows whether it is open, and the position
        ' and size are set again every time it opens.
        If GroupBox7.Visible = True Then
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
        If GroupBox5.Visible = True Then
            GroupBox5.Visible = False
            btnBP.Text = ">>"
        Else
            btnBP.Text = "<<"
            ' Same toggle pattern for the business income panel.
            GroupBox5.Location = New System.Drawing.Point(336, 97)
            GroupBox5.Size = New System.Drawing.Point(286, 83)
            GroupBox5.Visible = True
        End If
    End Sub

    Private Sub btnOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.Click
        If GroupBox6.Visible = True Then
            GroupBox6.Visible = False
            btnOS.Text = ">>"
        Else
            btnOS.Text = "<<"
            ' Same toggle pattern for the other-sources panel.
            GroupBox6.Location = New System.Drawing.Point(336, 157)
            GroupBox6.Size = New System.Drawing.Point(307, 130)
            GroupBox6.Visible = True
        End If
    End Sub

    Private Sub btnCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCG.Click
        If grbCapitalGainBreakup.Visible = True Then
            grbCapitalGainBreakup.Visible = False
            btnCG.Text = ">>"
        Else
            btnCG.Text = "<<"
            ' Same toggle pattern for the capital-gain grid, which opens as a wide panel.
            grbCapitalGainBreakup.Location = New System.Drawing.Point(25, 209)
            grbCapitalGainBreakup.Size = New System.Drawing.Point(780, 270)
            grbCapitalGainBreakup.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all five income heads and the standard deduction box. Writing txtStdDed
    ''' raises it again, so the gross total is worked out with the new deduction.
    ''' </summary>
    Private Sub txtSalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOthIncome.TextChanged, txtCGIncome.TextChanged, txtBussIncome.TextChanged, txtHPIncome.TextChanged, txtSalIncome.TextChanged, txtStdDed.TextChanged
        'Salary Income
        If strAdvAY >= "2024-25" And Not rdoTaxdetail.Checked Then
            ' From 2024-25, unless rdoTaxdetail is checked, the deduction is the lesser of salary
            ' and 50000; e.g. salary 42000 gives 42000, and salary 80000 gives 50000.
            If Val(txtSalIncome.Text) > 50000 Then
                txtStdDed.Text = 50000
            Else
                txtStdDed.Text = Val(txtSalIncome.Text)
            End If
        End If
        ' Val reads the leading number and treats blank text as 0; e.g. 600000 salary, 10000
        ' other, 50000 deduction gives 560000. The write then fires the taxable-income handler.
        txtGrossTotalIncome.Text = Val(txtSalIncome.Text) + Val(txtHPIncome.Text) + Val(txtBussIncome.Text) + Val(txtCGIncome.Text) + Val(txtOthIncome.Text) - Val(txtStdDed.Text)

    End Sub

    ''' <summary>
    ''' Runs when either deductions or gross total change, so taxable income follows both.
    ''' </summary>
    Private Sub txtDedcution_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDedcution.TextChanged, txtGrossTotalIncome.TextChanged
        'Total Income 
        txtTaxableIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDedcution.Text)

    End Sub

    ''' <summary>
    ''' Writing the business head fires the gross total handler, continuing the chain.
    ''' </summary>
    Sub calcBussInc()
        'Business / Profession
        txtBussIncome.Text = Val(txtBusinessIncome.Text) + Val(txtSpeculationBusiness.Text)
    End Sub

    Private Sub txtBusinessIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBusinessIncome.TextChanged
        calcBussInc()
    End Sub

    Private Sub txtSpeculationBusiness_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpeculationBusiness.TextChanged
        calcBussInc()
    End Sub

    Sub calcIncFrmOthSrc()
        ' The four other-source boxes sum into the other-sources head, which then feeds the gross
        ' total.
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

    Private Sub sprCapitalGainBreakUp_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCapitalGainBreakUp.Change

        ' The set-off runs first so that the grid totals read below already reflect it.
        Call CGInterHeadSetoff()
        ' The capital-gain head is the column-7 totals of rows 1 to 5 minus the row-7 entries in
        ' columns 2 to 6.
        txtCGIncome.Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 7).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 7).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 7).Value) _
              + Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 7).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 7).Value) - (Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 2).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 3).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 4).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 5).Value + Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 6).Value)))
    End Sub

    Private Sub sprAdvanceTax_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAdvanceTax.MouseDown
        ' Records which grid the insert and delete menu items act on.
        activeSpread = sprAdvanceTax
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Acts on whichever grid last got a mouse-down, not on the grid the menu was opened from.
        InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        DeleteRows(activeSpread)
    End Sub

    Private Sub sprAdvanceTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAdvanceTax.KeyDown
        ' Delete removes rows from activeSpread, which is set by the mouse-down handler.
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim d As New SaveFileDialog

        d.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' Index 2 preselects "All files"; the name typed is still given ".xls" below, so "Report"
        ' is saved as "Report.xls".
        d.FilterIndex = 2
        d.RestoreDirectory = True
        d.FileName = "Advance Tax Report"

        If d.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Exports the paid-details grid with its custom headers.
            sprPaidDetails.SaveExcel(d.FileName & ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.BothCustomOnly)
            ShowMessage("File Exported Successfully")
        End If
    End Sub

    ''' <summary>
    ''' Only the first saved row is used; with no row the boxes keep their defaults.
    ''' </summary>
    Private Sub LoadAdvanceTax()
        On Error GoTo ErrHandler
        Dim dt As New DataTable
        StrSql = "Select * from AdvanceTaxCalcDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        dt = Connect.GetTable(StrSql)

        If dt.Rows.Count > 0 Then

            ' Each assignment fires the TextChanged chain, so some boxes are overwritten later by
            ' derived values. Setting txtBusinessIncome and then txtSpeculationBusiness recomputes
            ' txtBussIncome from those two, and txtOthIncome comes only from the four component
            ' boxes.
            txtSalIncome.Text = dt.Rows(0)("SalaryIncome").ToString
            txtHPIncome.Text = dt.Rows(0)("HPIncome").ToString
            txtBussIncome.Text = dt.Rows(0)("BusinessIncome").ToString
            txtBusinessIncome.Text = dt.Rows(0)("BusinessProfession").ToString
            txtSpeculationBusiness.Text = dt.Rows(0)("SpeculationBusiness").ToString
            txtCGIncome.Text = dt.Rows(0)("CGIncome").ToString
            txtOtherSource.Text = dt.Rows(0)("OtherSourceIncome").ToString
            txtCasualIncome.Text = dt.Rows(0)("CasualIncome").ToString
            txtRaceHorse.Text = dt.Rows(0)("RaceHorseIncome").ToString
            txtClubingIncome.Text = dt.Rows(0)("ClubingIncome").ToString
            txtDedcution.Text = dt.Rows(0)("Dedcution").ToString
            txtAgri.Text = dt.Rows(0)("AgriIncome").ToString
            ' Set after the deduction so that the stored taxable income replaces the value the
            ' deduction handler just derived.
            txtTaxableIncome.Text = dt.Rows(0)("TaxableIncome").ToString
            txtTax.Text = dt.Rows(0)("Tax").ToString
            txtRebate.Text = dt.Rows(0)("Rebate").ToString
            txtRelief.Text = dt.Rows(0)("Relief").ToString
            txtTaxAfterRebate.Text = dt.Rows(0)("TaxAfterRebate").ToString
            txtSC.Text = dt.Rows(0)("SC").ToString
            txtCess.Text = dt.Rows(0)("Cess").ToString
            txtTDS.Text = dt.Rows(0)("TDS").ToString
            txtTaxAfterTDS.Text = dt.Rows(0)("TaxAfterTDS").ToString
            txtAdvTax15Jun.Text = dt.Rows(0)("AdvTax15Jun").ToString
            txtAdvTax15Sep.Text = dt.Rows(0)("AdvTax15Sep").ToString
            txtAdvTax15Dec.Text = dt.Rows(0)("AdvTax15Dec").ToString
            txtAdvTax15Mar.Text = dt.Rows(0)("AdvTax15Mar").ToString


            ' Tax-detail grid rows 1 to 4 and 6 to 7 get an income and a tax each; row 5 is left
            ' as it is.
            sprTaxDetails_Sheet1.Cells(1, 1).Value = dt.Rows(0)("WinningIncome").ToString
            sprTaxDetails_Sheet1.Cells(1, 2).Value = dt.Rows(0)("WinningTax").ToString
            sprTaxDetails_Sheet1.Cells(2, 1).Value = dt.Rows(0)("STCGIncome").ToString
            sprTaxDetails_Sheet1.Cells(2, 2).Value = dt.Rows(0)("STCGTax").ToString
            sprTaxDetails_Sheet1.Cells(3, 1).Value = dt.Rows(0)("RegularIncome").ToString
            sprTaxDetails_Sheet1.Cells(3, 2).Value = dt.Rows(0)("RegularTax").ToString
            sprTaxDetails_Sheet1.Cells(4, 1).Value = dt.Rows(0)("NRIIncome").ToString
            sprTaxDetails_Sheet1.Cells(4, 2).Value = dt.Rows(0)("NRITax").ToString
            sprTaxDetails_Sheet1.Cells(6, 1).Value = dt.Rows(0)("ListedSecIncome").ToString
            sprTaxDetails_Sheet1.Cells(6, 2).Value = dt.Rows(0)("ListedSecTax").ToString
            sprTaxDetails_Sheet1.Cells(7, 1).Value = dt.Rows(0)("OthAssestIncome").ToString
            sprTaxDetails_Sheet1.Cells(7, 2).Value = dt.Rows(0)("OthAssetTax").ToString

        End If
ExitHandler:
        Exit Sub
ErrHandler:
        ClsError.LogError("FrmAdvanceTax - LoadAdvanceTax()")
        ClsError.ReportErrors()

        Resume ExitHandler
    End Sub

    Private Sub LoadAdvTaxDetails()
        On Error GoTo ErrHandler
        Dim i As Integer
        Dim dt As New DataTable

        ' Reads advance-tax challans for this assessee and year, ordered by installment.
        StrSql = "Select * From Challan Where ChallanNo = '280' AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND TypeOfPayment = '100' order by InstallmentNo "
        dt = Connect.GetTable(StrSql)

        If dt.Rows.Count > 0 Then

            For i = 0 To dt.Rows.Count - 1

                ' Keeps a spare blank row at the end; e.g. with RowCount 3, reaching i = 2 grows
                ' it to 4, so rows 0 to 2 are filled and row 3 stays empty.
                If i >= sprAdvanceTax_Sheet1.RowCount - 1 Then
                    sprAdvanceTax_Sheet1.RowCount += 1
                End If

                sprAdvanceTax_Sheet1.Cells(i, 0).Value = dt.Rows(i)("InstallmentNo").ToString
                sprAdvanceTax_Sheet1.Cells(i, 1).Text = dt.Rows(i)("BankName").ToString
                sprAdvanceTax_Sheet1.Cells(i, 2).Value = dt.Rows(i)("BSRCode").ToString
                sprAdvanceTax_Sheet1.Cells(i, 3).Value = dt.Rows(i)("ChallanDate").ToString
                sprAdvanceTax_Sheet1.Cells(i, 4).Value = dt.Rows(i)("ChallanSrNo").ToString
                sprAdvanceTax_Sheet1.Cells(i, 5).Value = dt.Rows(i)("Total").ToString

            Next

        End If

ExitHandler:
        Exit Sub
ErrHandler:
        ClsError.LogError("FrmAdvanceTax- LoadAdvTaxDetails()")
        ClsError.ReportErrors()
        Resume ExitHandler
    End Sub

    Private Sub LoadCGBreakUp()
        On Error GoTo ErrHandler
        Dim dt As New DataTable
        Dim i As Integer

        ' Each saved row fills the grid row of the same index; Val turns blank or non-numeric
        ' values into 0 in columns 1 to 5.
        StrSql = "Select * from AdvTaxCalcCGBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = Connect.GetTable(StrSql)

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value = Val(dt.Rows(i)("LTCG10").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value = Val(dt.Rows(i)("LTCG20").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value = Val(dt.Rows(i)("STCG15").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value = Val(dt.Rows(i)("STCG30").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value = Val(dt.Rows(i)("STCGAppRate").ToString)

            Next

        End If

ExitHandler:
        Exit Sub
ErrHandler:
        ClsError.LogError("FrmAdvanceTax- LoadCGBreakUp()")
        ClsError.ReportErrors()
        Resume ExitHandler
    End Sub

End Class
