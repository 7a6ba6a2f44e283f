' Computes the book-profit based minimum tax for the current assessee and assessment year, with
' one path for companies and another for every other status. On load, companies get their saved
' adjustment grid and header flags from BookProfitAdjustment and AOPCoTrustGenInfo, optionally
' prefilled from P&L tables. Other assessees get total income and deduction figures from other
' tables and from the open tax-detail form. A chain of TextChanged handlers then recalculates in
' order: grid or deduction boxes feed the add/less totals, these feed book profit, book profit
' picks a rate for txtMAT, and txtMAT drives surcharge, cess and total tax. Saving replaces the
' stored rows for the assessee and year by delete-then-insert, using shared globals such as
' intAssesseeNo, strAY, strAssesseeStatus, StrSql and blnIsMySql.
Imports FarPoint.Win.Spread
Public Class frmMAT

    ''' <summary>
    ''' Picks the path by whether the status ends in "Company". That path hides the 115JC group,
    ''' which SaveData later uses as its signal to also save grid rows. Every other status relabels
    ''' the form and loads the alternate-tax details instead.
    ''' </summary>
    Private Sub frmMAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Errors jump to L1, which logs the form and method name, reports, and exits through L0;
        ' the same pattern guards the other loading and saving subs.
        On Error GoTo L1
        Me.Text = "TaxPro IT - Book Profit - " & strAY & " - " & strAssesseeName & "(" & strAssesseeStatus & ")"
        TextBackColor(Me.Panel1)
        lblFillFrom.Visible = False
        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(btnClose)
        MouseLeaveEvent(btnFillPL)
        If strAssesseeStatus.EndsWith("Company") Then
            grb115JC.Visible = False
            LoadBookProfit()
            ShowMessage("Every corporate taxpayer to whom the provisions of MAT apply is required to obtain a report from a chartered accountant in Form No. 29B on or before the due date of filing the return of income")
        Else
            lblSec.Text = "Tax Payable on deemed total income"
            LoadAMATCDetails()
            ShowMessage("Every non-corporate taxpayer to whom the provisions of AMT apply is required to obtain a report from a chartered accountant in Form No. 29C on or before the due date of filing the return of income")
        End If
L0:     Exit Sub
L1:     ClsError.LogError("frmMAT - " & "frmMAT_Load")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Fills the adjustment grid and header fields from the saved rows for this assessee and year.
    ''' It reads from SQL Server or MySQL as blnIsMySql selects, and both branches do the same work.
    ''' </summary>
    Public Sub LoadBookProfit()
        On Error GoTo L1
        Dim sRowID1, sRowID2 As Short

        ' Assessment years are compared as text, so the label switches for any year string that
        ' sorts at or after the threshold. txtBookProfit_TextChanged repeats the same test when it
        ' sets the amount.
        If strAY >= "2020-21" Then
            lblMAT.Text = "Minimum Alternate Tax @ 15%"
        Else
            lblMAT.Text = "Minimum Alternate Tax @ 18.5%"
        End If

        StrSql = "SELECT PositiveAdjustment,PositiveAmt,NegativeAdjustment,NegativeAmt FROM BookProfitAdjustment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        If Not blnIsMySql Then
            Dim DR As SqlClient.SqlDataReader
            DR = GetReader(StrSql)
            If DR.HasRows Then
                Do While DR.Read
                    ' Keeps one blank row below the last filled row. With RowCount 3, index 2
                    ' grows the grid to 4 before it is written, so the user always has an empty
                    ' row to type into.
                    If sRowID1 >= sprBookProfit_Sheet1.RowCount - 1 Then sprBookProfit_Sheet1.RowCount += 1
                    sprBookProfit_Sheet1.Cells(sRowID1, 0).Text = DR.Item("PositiveAdjustment").ToString
                    sprBookProfit_Sheet1.Cells(sRowID1, 1).Text = DR.Item("PositiveAmt").ToString
                    sprBookProfit_Sheet1.Cells(sRowID1, 2).Text = DR.Item("NegativeAdjustment").ToString
                    sprBookProfit_Sheet1.Cells(sRowID1, 3).Text = DR.Item("NegativeAmt").ToString
                    sRowID1 += 1
                Loop
                ' Runs only when rows came back, so an assessee with no saved adjustments keeps
                ' whatever totals the text boxes already hold.
                AddLessAdjTotal()
            End If
            DR.Close()
        Else
            Dim DRMysql As MySql.Data.MySqlClient.MySqlDataReader
            DRMysql = GetReaderMysql(StrSql)
            If DRMysql.HasRows Then
                Do While DRMysql.Read
                    If sRowID2 >= sprBookProfit_Sheet1.RowCount - 1 Then sprBookProfit_Sheet1.RowCount += 1
                    sprBookProfit_Sheet1.Cells(sRowID2, 0).Text = DRMysql.Item("PositiveAdjustment").ToString
                    sprBookProfit_Sheet1.Cells(sRowID2, 1).Text = DRMysql.Item("PositiveAmt").ToString
                    sprBookProfit_Sheet1.Cells(sRowID2, 2).Text = DRMysql.Item("NegativeAdjustment").ToString
                    sprBookProfit_Sheet1.Cells(sRowID2, 3).Text = DRMysql.Item("NegativeAmt").ToString
                    sRowID2 += 1
                Loop
                AddLessAdjTotal()
            End If
            DRMysql.Close()
        End If

        ' SaveData stores the flags as the strings "True"/"False". A null column maps to "False",
        ' and the string is converted to Boolean when it is assigned to Checked.
        StrSql = "SELECT PLAcntPrepSchedVICompAct,PLAcctFlg,PLAcntPrepAsperAGM,CoNetProfit,ChkIFSCU FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        If Not blnIsMySql Then
            Dim DR As SqlClient.SqlDataReader
            DR = GetReader(StrSql)
            If DR.HasRows Then
                DR.Read()
                ' Val turns a null or non-numeric net profit into 0, which is what triggers the
                ' P&L fill below.
                txtNetProfit.Text = Val(DR.Item("CoNetProfit").ToString)
                chkMAT1.Checked = IIf(IsDBNull(DR.Item("PLAcntPrepSchedVICompAct")), "False", DR.Item("PLAcntPrepSchedVICompAct").ToString)
                chkMAT2.Checked = IIf(IsDBNull(DR.Item("PLAcctFlg")), "False", DR.Item("PLAcctFlg").ToString)
                chkMAT3.Checked = IIf(IsDBNull(DR.Item("PLAcntPrepAsperAGM")), "False", DR.Item("PLAcntPrepAsperAGM").ToString)
                ChkIFSCU.Checked = IIf(IsDBNull(DR.Item("ChkIFSCU")), "False", DR.Item("ChkIFSCU").ToString)
            End If
            DR.Close()
            cnTPIT.Close()
        Else
            Dim DRMysql As MySql.Data.MySqlClient.MySqlDataReader
            DRMysql = GetReaderMysql(StrSql)
            If DRMysql.HasRows Then
                DRMysql.Read()
                txtNetProfit.Text = Val(DRMysql.Item("CoNetProfit").ToString)
                chkMAT1.Checked = IIf(IsDBNull(DRMysql.Item("PLAcntPrepSchedVICompAct")), "False", DRMysql.Item("PLAcntPrepSchedVICompAct").ToString)
                chkMAT2.Checked = IIf(IsDBNull(DRMysql.Item("PLAcctFlg")), "False", DRMysql.Item("PLAcctFlg").ToString)
                chkMAT3.Checked = IIf(IsDBNull(DRMysql.Item("PLAcntPrepAsperAGM")), "False", DRMysql.Item("PLAcntPrepAsperAGM").ToString)
                ChkIFSCU.Checked = IIf(IsDBNull(DRMysql.Item("ChkIFSCU")), "False", DRMysql.Item("ChkIFSCU").ToString)
            End If
            DRMysql.Close()
            cnTPITMysql.Close()
        End If

        ' Called directly so the IFSC colour and the tax rate match the loaded flag, because
        ' assigning Checked raises the event only on an actual change.
        ChkIFSCU_CheckedChanged(Nothing, Nothing)

        ' A zero net profit is taken to mean there is no saved data, so figures are pulled from
        ' the P&L tables; this also overwrites grid row 0 when tax provisions are found.
        If Val(txtNetProfit.Text) = 0 Then
            btnFillPl_Click(Nothing, Nothing)
        End If
L0:     Exit Sub
L1:     ClsError.LogError("frmMAT - " & "LoadBookProfit")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Builds net profit and the first grid row from two P&amp;L tables for the financial year,
    ''' adding the second table's profit after tax to the first. Current tax plus a non-negative
    ''' deferred tax goes to the add side of row 0. A negative deferred tax is negated and placed on
    ''' the less side. For example, current tax 500 and deferred tax -200 give 500 in column 1 and
    ''' 200 in column 3.
    ''' </summary>
    Private Sub FillFromCompanyPL()
        On Error GoTo L1
        Dim DT As DataTable
        Dim ProvisionForDefTax As Double
        StrSql = "Select SUM(ProvisionForCurrentTax) AS ProForCurrentTax,SUM(ProfitForDeferredTax) AS ProForDeferredTax,SUM(ProfitAfterTax) AS ProAfterTax FROM FinPLCompany Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFinancialYear.ToString & "'"
        DT = GetTable(StrSql)
        ProvisionForDefTax = 0
        txtNetProfit.Text = 0
        ' An aggregate query without GROUP BY yields a row even when nothing matches; its nulls
        ' become empty strings, and Val turns those into 0.
        If DT.Rows.Count > 0 Then
            txtNetProfit.Text = Val(DT.Rows(0).Item("ProAfterTax").ToString)
            ProvisionForDefTax = Val(DT.Rows(0).Item("ProForCurrentTax").ToString)
            If Val(DT.Rows(0).Item("ProForDeferredTax").ToString) < 0 Then
                sprBookProfit_Sheet1.Cells(0, 2).Text = "Others (Specify)"
                sprBookProfit_Sheet1.Cells(0, 3).Text = -Val(DT.Rows(0).Item("ProForDeferredTax").ToString)
            Else
                ProvisionForDefTax = ProvisionForDefTax + Val(DT.Rows(0).Item("ProForDeferredTax").ToString)
            End If
        End If
        If ProvisionForDefTax <> 0 Then
            sprBookProfit_Sheet1.Cells(0, 0).Text = "Income-tax paid or payable or its provision including the amount of deferred tax and the provision thereof"
            sprBookProfit_Sheet1.Cells(0, 1).Text = ProvisionForDefTax
        End If
        StrSql = "Select SUM(ProvisionForCurrentTax) AS ProForCurrentTax,SUM(ProfitForDeferredTax) AS ProForDeferredTax,SUM(ProfitAfterTax) AS ProAfterTax FROM FinIASPL Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFinancialYear.ToString & "'"
        ' The second table is handled the same way, and its profit after tax is always added on.
        ' Its row 0 values replace the first table's only when its own provision is non-zero or
        ' its deferred tax is negative.
        DT.Clear()
        DT = New DataTable
        DT = GetTable(StrSql)
        ProvisionForDefTax = 0
        If DT.Rows.Count > 0 Then
            txtNetProfit.Text = Val(txtNetProfit.Text) + Val(DT.Rows(0).Item("ProAfterTax").ToString)
            ProvisionForDefTax = Val(DT.Rows(0).Item("ProForCurrentTax").ToString)
            If Val(DT.Rows(0).Item("ProForDeferredTax").ToString) < 0 Then
                sprBookProfit_Sheet1.Cells(0, 2).Text = "Others (Specify)"
                sprBookProfit_Sheet1.Cells(0, 3).Text = -Val(DT.Rows(0).Item("ProForDeferredTax").ToString)
            Else
                ProvisionForDefTax = ProvisionForDefTax + Val(DT.Rows(0).Item("ProForDeferredTax").ToString)
            End If
        End If
        If ProvisionForDefTax <> 0 Then
            sprBookProfit_Sheet1.Cells(0, 0).Text = "Income-tax paid or payable or its provision including the amount of deferred tax and the provision thereof"
            sprBookProfit_Sheet1.Cells(0, 1).Text = ProvisionForDefTax
        End If

        ' Replaces the label text set by btnFillPl_Click.
        lblFillFrom.Text = "From Profit && Loss Account"
        ' Recomputes the add/less totals so book profit and tax follow the new row 0 values.
        sprBookProfit_Change(Nothing, Nothing)
L0:     Exit Sub
L1:     ClsError.LogError("frmMAT - FillFromCompanyPL")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Sums column 1 (additions) and column 3 (deductions) over the grid's non-empty rows, with Val
    ''' counting blank or text cells as 0. Each assignment fires the box's TextChanged handler, so
    ''' book profit is recomputed during the loop and ends on the full totals.
    ''' </summary>
    Private Sub AddLessAdjTotal()
        Dim I2 As Integer
        ' Cleared first so the loop accumulates from zero rather than on top of the previous
        ' totals.
        txtAdd.Text = ""
        txtLess.Text = ""
        For I2 = 0 To sprBookProfit_Sheet1.NonEmptyRowCount - 1
            txtAdd.Text = Val(txtAdd.Text) + Val(sprBookProfit_Sheet1.Cells(I2, 1).Value)
            txtLess.Text = Val(txtLess.Text) + Val(sprBookProfit_Sheet1.Cells(I2, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' Adds a row when the user advances forward past the end, so entry can continue past the last
    ''' row.
    ''' </summary>
    Private Sub sprBookProfit_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBookProfit.Advance
        If e.AdvanceNext Then sprBookProfit_Sheet1.RowCount += 1
    End Sub

    Private Sub sprBookProfit_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBookProfit.Change
        AddLessAdjTotal()
    End Sub

    ''' <summary>
    ''' Book profit = net profit + proviso adjustment + additions − deductions; for example
    ''' 1,000,000 + 0 + 200,000 − 50,000 = 1,150,000. The same formula is in all four input
    ''' handlers, so a change to any input recalculates it.
    ''' </summary>
    Private Sub txtNetProfit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetProfit.TextChanged
        txtBookProfit.Text = Val(txtNetProfit.Text) + Val(txtProvisoAdjustment.Text) + Val(txtAdd.Text) - Val(txtLess.Text)
    End Sub

    Private Sub txtProvisoAdjustment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProvisoAdjustment.TextChanged
        txtBookProfit.Text = Val(txtNetProfit.Text) + Val(txtProvisoAdjustment.Text) + Val(txtAdd.Text) - Val(txtLess.Text)
    End Sub

    Private Sub txtAdd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdd.TextChanged
        txtBookProfit.Text = Val(txtNetProfit.Text) + Val(txtProvisoAdjustment.Text) + Val(txtAdd.Text) - Val(txtLess.Text)
    End Sub

    Private Sub txtLess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLess.TextChanged
        txtBookProfit.Text = Val(txtNetProfit.Text) + Val(txtProvisoAdjustment.Text) + Val(txtAdd.Text) - Val(txtLess.Text)
    End Sub

    ''' <summary>
    ''' Picks the rate from status, assessment year, total adjustment and the IFSC flag, then writes
    ''' the rounded tax to txtMAT, whose handler recomputes surcharge, cess and total. Math.Round
    ''' defaults to round-half-to-even, so 2.5 becomes 2.
    ''' </summary>
    Private Sub txtBookProfit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBookProfit.TextChanged

        Select Case strAssesseeStatus
            ' Companies pay 15% from the threshold year and 18.5% before it; a book profit of
            ' 1,150,000 at 15% gives 172,500. A checked IFSC flag overrides either rate with 9%,
            ' giving 103,500.
            Case "Public Company", "Private Company", "Foreign Company"
                If strAY >= "2020-21" Then
                    lblMAT.Text = "Minimum Alternate Tax @ 15%"
                    txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.15)
                Else
                    lblMAT.Text = "Minimum Alternate Tax @ 18.5%"
                    txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.185)
                End If
                If ChkIFSCU.Checked = True Then
                    lblMAT.Text = "Minimum Alternate Tax @ 9%"
                    txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.09)
                End If

            ' For these statuses the tax is set only when book profit exceeds 2,000,000 (20 ×
            ' 100000); at or below that, txtMAT keeps its previous value.
            Case "Individual", "HUF", "AOP", "BOI", "Artificial Juridical Person"
                If Val(txtBookProfit.Text) > 20 * 100000 Then

                    ' Tax applies only if the deductions summed into txtTotalAdjustment are
                    ' positive; otherwise it is zeroed and the maroon note is shown.
                    If Val(txtTotalAdjustment.Text) > 0 Then
                        lblMAT.Text = "Alternate Minimum Tax @ 18.5%"
                        txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.185)
                    Else
                        lblMAT.Text = "Alternate Minimum Tax @ 18.5%"
                        lblAMTNote.Visible = True
                        lblAMTNote.ForeColor = Color.Maroon
                        txtMAT.Text = 0
                    End If

                    If ChkIFSCU.Checked = True Then
                        lblMAT.Text = "Alternate Minimum Tax @ 9%"
                        txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.09)
                    End If
                End If
            ' The remaining statuses have no income threshold, and tax depends on a positive total
            ' adjustment. The rate is 15% for a status containing "Society" from the later
            ' threshold year, and 18.5% otherwise.
            Case Else
                If Val(txtTotalAdjustment.Text) > 0 Then
                    If strAssesseeStatus.Contains("Society") And strAY >= "2023-24" Then
                        lblMAT.Text = "Alternate Minimum Tax @ 15%"
                        txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.15)
                    Else
                        lblMAT.Text = "Alternate Minimum Tax @ 18.5%"
                        txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.185)
                    End If

                Else
                    txtMAT.Text = 0
                End If
                ' Here the 9% IFSC rate applies even when the total adjustment is zero.
                If ChkIFSCU.Checked = True Then
                    lblMAT.Text = "Alternate Minimum Tax @ 9%"
                    txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.09)
                End If
        End Select

        ' Final guard for every status: a negative book profit gives zero tax, overriding the rate
        ' branches above.
        If Val(txtBookProfit.Text) < 0 Then txtMAT.Text = 0
    End Sub

    ''' <summary>
    ''' Reconfigures the form for non-corporate assessees. The net-profit box becomes total income,
    ''' company-only controls are hidden, and the three deduction boxes are loaded. Their handlers
    ''' roll them into txtTotalAdjustment, which is copied into the hidden txtAdd and so added to
    ''' total income.
    ''' </summary>
    Public Sub LoadAMATCDetails()

        On Error GoTo L1
        lblProfitAftTaxOrTotalIncome.Text = "Total Income"
        grpMATOther.Visible = False
        lblAdj115JB2.Visible = False
        txtProvisoAdjustment.Visible = False
        ' Cleared so a leftover proviso value cannot enter the book-profit sum on this path.
        txtProvisoAdjustment.Text = ""
        btnFillPL.Visible = False
        txtAdd.Visible = False
        grb115JC.Visible = True
        lblBookProfit115JBAnd115JC.Text = "Adjusted Total Income u/s 115JC(1)"
        If strAssesseeStatus.Contains("Society") And strAY >= "2023-24" Then
            lblMAT.Text = "Alternate Minimum Tax @ 15%"
        Else
            lblMAT.Text = "Alternate Minimum Tax @ 18.5%"
        End If

        ' Total income comes from the tax-detail form only while it is visible; otherwise the box
        ' keeps its current text. For example, income 1,800,000 plus LTCG 400,000 gives 2,200,000.
        If frmTaxDetail.Visible Then
            txtNetProfit.Text = Val(frmTaxDetail.txtIncome.Text) + Val(frmTaxDetail.txtLTCG.Text)
        End If
        ' Sums deductible amounts whose Deduction name starts with any of the listed section
        ' prefixes; the result goes through Val so the box receives a number.
        StrSql = "Select sum(DeductibleAmt) from Deduction Where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & strAY & "'and (Deduction Like '80L%'or Deduction Like '80IA%'or Deduction Like '80IAB%'or Deduction Like '80IB%'or Deduction Like '80IC%'or Deduction Like '80IE%'or Deduction Like '80ID%'or Deduction Like '80JJA%'or Deduction Like '80LA%'or" & " Deduction Like '80QQB%'or Deduction Like '80RRB%'or Deduction Like '80JAA%')"
        txtDeductionChapVI.Text = Val(GetSqlvalue(StrSql, Nothing))
        ' Amounts for sections 10A and 10AA are summed together into one box.
        StrSql = "SELECT sum(Amount) as Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName in( '10A','10AA')"
        txtDeduction10A.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)
        StrSql = "SELECT Deduction35AD FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        txtDed35AD.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)
L0:     Exit Sub
L1:     ClsError.LogError("frmMAT - " & "LoadMATDetails()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub txtDeductionChapVI_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeductionChapVI.TextChanged
        txtTotalAdjustment.Text = Val(txtDeductionChapVI.Text) + Val(txtDeduction10A.Text) + Val(txtDed35AD.Text)
    End Sub

    Private Sub txtDeduction10A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeduction10A.TextChanged
        txtTotalAdjustment.Text = Val(txtDeductionChapVI.Text) + Val(txtDeduction10A.Text) + Val(txtDed35AD.Text)
    End Sub

    ''' <summary>
    ''' Passes the total adjustment into txtAdd, whose handler recomputes book profit with it.
    ''' </summary>
    Private Sub txtTotalAdjustment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalAdjustment.TextChanged
        txtAdd.Text = Val(txtTotalAdjustment.Text)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Replaces the stored data for this assessee and year. It deletes the header row, loads the
    ''' empty table schema with a SELECT, fills one new row from the form, and writes it back
    ''' through UpdateDataSet. Grid rows are saved only on the company path (115JC group hidden),
    ''' with one database row per non-empty grid row. On error SaveData skips closing the form.
    ''' </summary>
    Public Sub SaveData()
        On Error GoTo L1
        Dim I As Integer, DT As DataTable, DR As DataRow
        StrSql = "DELETE FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        RunSql(StrSql)
        ' After the DELETE this SELECT returns no rows; it only supplies a table with the right
        ' columns for NewRow.
        StrSql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        DT = GetTable(StrSql)
        DR = DT.NewRow()
        DR.Item("AssesseeNo") = intAssesseeNo
        DR.Item("AY") = strAY

        DR.Item("CoNetProfit") = Val(txtNetProfit.Text)
        DR.Item("CoProvisoAdjustment") = Val(txtProvisoAdjustment.Text)
        DR.Item("DeductionChapVI") = Val(txtDeductionChapVI.Text)
        DR.Item("Deduction10A") = Val(txtDeduction10A.Text)
        DR.Item("Deduction35AD") = Val(txtDed35AD.Text)
        DR.Item("CoBookProfit") = Val(txtBookProfit.Text)
        DR.Item("CoSurcharge") = Val(txtSurcharge.Text)
        DR.Item("CoEdu") = Val(txtEducess.Text)
        DR.Item("COTotTax") = Val(txtTotTax.Text)
        DR.Item("CoMat") = Val(txtMAT.Text)

        ' Flags are stored as "True"/"False" strings, which LoadBookProfit reads back into the
        ' checkboxes.
        DR.Item("PLAcntPrepSchedVICompAct") = IIf(chkMAT1.Checked, "True", "False")
        DR.Item("PLAcctFlg") = IIf(chkMAT2.Checked, "True", "False")
        DR.Item("PLAcntPrepAsperAGM") = IIf(chkMAT3.Checked, "True", "False")
        DR.Item("ChkIFSCU") = IIf(ChkIFSCU.Checked, "True", "False")

        DT.Rows.Add(DR)
        UpdateDataSet(StrSql, DT)
        If grb115JC.Visible = False Then
            StrSql = "DELETE FROM BookProfitAdjustment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            RunSql(StrSql)
            StrSql = "SELECT * FROM BookProfitAdjustment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            DT.Clear()
            DT = GetTable(StrSql)
            For I = 0 To sprBookProfit_Sheet1.NonEmptyRowCount - 1
                DR = DT.NewRow()
                DR.Item("AssesseeNo") = intAssesseeNo
                DR.Item("AY") = strAY
                DR.Item("PositiveAdjustment") = sprBookProfit_Sheet1.Cells(I, 0).Text
                ' Amounts go through Val so blank cells store 0, while descriptions keep the cell
                ' text as typed.
                DR.Item("PositiveAmt") = Val(sprBookProfit_Sheet1.Cells(I, 1).Value)
                DR.Item("NegativeAdjustment") = sprBookProfit_Sheet1.Cells(I, 2).Text
                DR.Item("NegativeAmt") = Val(sprBookProfit_Sheet1.Cells(I, 3).Value)
                DT.Rows.Add(DR)
            Next I
            UpdateDataSet(StrSql, DT)
        End If
        Me.Close()
L0:     Exit Sub
L1:     ClsError.LogError("frmMAT - " & "TsbSave_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Closing always saves first, so leaving through this button writes the current values.
    ''' </summary>
    Public Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        btnSave_Click(sender, e)
        Me.Close()
    End Sub

    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(btnSave)
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(btnClose)
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(btnSave)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(btnClose)
    End Sub

    ''' <summary>
    ''' Manual refill that overwrites net profit and grid row 0 with values from the P&amp;L tables.
    ''' </summary>
    Private Sub btnFillPl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillPL.Click
        lblFillFrom.Text = "From P&&L a/c"
        lblFillFrom.Visible = True
        FillFromCompanyPL()
    End Sub

    ''' <summary>
    ''' Handles all three deduction boxes, recomputing txtTotalAdjustment and then calling the rate
    ''' logic directly. The direct call matters because the rate branches test txtTotalAdjustment,
    ''' which can change while book profit stays the same.
    ''' </summary>
    Private Sub txtDed35AD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDed35AD.TextChanged, txtDeductionChapVI.TextChanged, txtDeduction10A.TextChanged
        txtTotalAdjustment.Text = Val(txtDeductionChapVI.Text) + Val(txtDeduction10A.Text) + Val(txtDed35AD.Text)
        txtBookProfit_TextChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Sends Tab after a combo choice so the grid moves on to the next cell without an extra
    ''' keystroke.
    ''' </summary>
    Private Sub sprBookProfit_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprBookProfit.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub txtMAT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMAT.TextChanged
        Total()
    End Sub

    ''' <summary>
    ''' Gets surcharge from CalcSCMAT using the tax and book profit, clamped at zero. Cess is (tax +
    ''' surcharge) × dblCessRate, rounded and clamped at zero, and total = tax + surcharge + cess.
    ''' For example, tax 172,500 with zero surcharge gives a cess of 172,500 × dblCessRate.
    ''' </summary>
    Private Sub Total()
        Dim RS As DataTable
        If strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Foreign Company" Then
            txtSurcharge.Text = Math.Round(CalcSCMAT(Val(txtMAT.Text), Val(txtBookProfit.Text)))
        Else
            StrSql = "Select * from TaxRate where AY='" & strAY & "'"
            RS = GetTable(StrSql)
            txtSurcharge.Text = Math.Round(CalcSCMAT(Val(txtMAT.Text), Val(txtBookProfit.Text)))
        End If
        If Val(txtSurcharge.Text) < 0 Then txtSurcharge.Text = 0
        txtEducess.Text = Math.Round((Val(txtMAT.Text) + Val(txtSurcharge.Text)) * dblCessRate)
        If Val(txtEducess.Text) < 0 Then txtEducess.Text = 0
        txtTotTax.Text = Val(txtMAT.Text) + Val(txtSurcharge.Text) + Val(txtEducess.Text)
    End Sub
    ''' <summary>
    ''' Opens an external reference document through the shell's default handler.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("https://incometaxindia.gov.in/tutorials/10.mat-and-amt.pdf")
    End Sub

    ''' <summary>
    ''' Opens an external calculation tool page through the shell's default handler.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://incometaxindia.gov.in/Pages/tools/amt-mat-tool.aspx")
    End Sub

    ''' <summary>
    ''' Red marks that the 9% rate is in effect. The rate logic is rerun because the IFSC flag
    ''' overrides the rate chosen from status and year.
    ''' </summary>
    Private Sub ChkIFSCU_CheckedChanged(sender As Object, e As EventArgs) Handles ChkIFSCU.CheckedChanged
        If ChkIFSCU.Checked = True Then
            ChkIFSCU.ForeColor = Color.Red
        Else
            ChkIFSCU.ForeColor = Color.Black
        End If
        txtBookProfit_TextChanged(Nothing, Nothing)
    End Sub

End Class
