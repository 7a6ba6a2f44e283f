' Computes book profit and minimum or alternative minimum tax for the assessee and assessment year
' held in the shared globals intAssesseeNo, strAY and strAssesseeStatus, with every query built in
' the shared StrSql. On load, companies get adjustment rows and general info from
' BookProfitAdjustment and AOPCoTrustGenInfo, and fall back to the P&L tables when net profit is
' zero. Other assessees get deduction totals from Deduction, BussAdjDetails and AOPCoTrustGenInfo
' instead. Values then flow through TextChanged handlers: deductions to txtTotalAdjustment, then
' txtAdd, then txtBookProfit, then txtMAT, and finally Total(), which fills surcharge, cess and
' total tax. Saving deletes and re-inserts the AOPCoTrustGenInfo row and, for companies, the
' adjustment rows.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Public Class frmMAT

    Private Sub frmMAT_Load(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to L1, which logs and reports it and then resumes at L0 to leave the
        ' method; the other loaders and SaveData use the same pattern.
        On Error GoTo L1

        Me.Text = "TaxPro IT - Book Profit - " & strAY & " - " & strAssesseeName & "(" & strAssesseeStatus & ")"
        TextBackColor(Panel1)
        lblFillFrom.Visible = False

        ' Uses the same helper as the MouseLeave handlers, so the buttons start in their non-hover
        ' look.
        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(btnClose)
        MouseLeaveEvent(btnFillPL)

        ' Choosing the path here also sets grb115JC's visibility, and SaveData later reads that
        ' visibility to decide whether to save the spread rows.
        If strAssesseeStatus.EndsWith("Company") Then
            grb115JC.Visible = False
            LoadBookProfit()
        Else
            lblSec.Text = "Tax Payable on deemed total income"
            LoadAMATCDetails()
        End If
L0:
        Exit Sub
L1:
        ClsError.LogError("frmMAT - frmMAT_Load")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    'For Company Type Assesseee
    Sub LoadBookProfit()
        On Error GoTo L1

        Dim SqlDR As SqlDataReader
        Dim MysqlReader As MySqlDataReader
        Dim int1 As Short
        Dim int2 As Short

        ' A plain string comparison works because AY strings share the "YYYY-YY" shape, so
        ' "2019-20" < "2020-21" is True; the label rates match those used in
        ' txtBookProfit_TextChanged.
        If strAY < "2020-21" Then
            lblMAT.Text = "Minimum Alternative Tax @ 18.5%"
        Else
            lblMAT.Text = "Minimum Alternative Tax @ 15%"
        End If

        StrSql = "SELECT PositiveAdjustment,PositiveAmt,NegativeAdjustment,NegativeAmt " &
                    "FROM BookProfitAdjustment " &
                    "WHERE AssesseeNo = " & intAssesseeNo.ToString _
                    & " AND AY = '" & strAY & "'"
        If blnIsMySql = False Then
            SqlDR = Connect.GetReader(StrSql)
            If SqlDR.HasRows Then
                Do While SqlDR.Read()
                    ' Keeps one spare blank row below the last filled row; e.g. with RowCount 1
                    ' and int1 0, 0 >= 0 holds and RowCount becomes 2. int1 and int2 start at 0 by
                    ' default.
                    If int1 >= sprBookProfit_Sheet1.RowCount - 1 Then
                        sprBookProfit_Sheet1.RowCount += 1
                    End If
                    sprBookProfit_Sheet1.Cells(int1, 0).Text = SqlDR("PositiveAdjustment").ToString
                    sprBookProfit_Sheet1.Cells(int1, 1).Text = SqlDR("PositiveAmt").ToString
                    sprBookProfit_Sheet1.Cells(int1, 2).Text = SqlDR("NegativeAdjustment").ToString
                    sprBookProfit_Sheet1.Cells(int1, 3).Text = SqlDR("NegativeAmt").ToString
                    int1 += 1
                Loop
                ' Recomputes txtAdd and txtLess from the rows just loaded.
                Call AddLessAdjTotal()
            End If
            SqlDR.Close()
        Else
            MysqlReader = Connect.GetReaderMysql(StrSql)
            If MysqlReader.HasRows Then
                Do While MysqlReader.Read()
                    If int2 >= sprBookProfit_Sheet1.RowCount - 1 Then
                        sprBookProfit_Sheet1.RowCount += 1
                    End If
                    sprBookProfit_Sheet1.Cells(int2, 0).Text = MysqlReader("PositiveAdjustment").ToString
                    sprBookProfit_Sheet1.Cells(int2, 1).Text = MysqlReader("PositiveAmt").ToString
                    sprBookProfit_Sheet1.Cells(int2, 2).Text = MysqlReader("NegativeAdjustment").ToString
                    sprBookProfit_Sheet1.Cells(int2, 3).Text = MysqlReader("NegativeAmt").ToString
                    int2 += 1
                Loop
                Call AddLessAdjTotal()
            End If
            MysqlReader.Close()
        End If


        StrSql = "SELECT PLAcntPrepSchedVICompAct,PLAcctFlg,PLAcntPrepAsperAGM,CoNetProfit FROM AOPCoTrustGenInfo WHERE AssesseeNo = " _
                    & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        If blnIsMySql = False Then
            SqlDR = Connect.GetReader(StrSql)

            If SqlDR.HasRows Then
                SqlDR.Read()
                txtNetProfit.Text = Val(SqlDR("CoNetProfit").ToString)
                ' IIf yields the text "False" for a null column, otherwise the stored text;
                ' assigning that string to Checked converts it to Boolean, so the column must hold
                ' "True" or "False", which is how SaveData writes it.
                chkMAT1.Checked = IIf(IsDBNull(SqlDR("PLAcntPrepSchedVICompAct")), "False", SqlDR("PLAcntPrepSchedVICompAct").ToString)
                chkMAT2.Checked = IIf(IsDBNull(SqlDR("PLAcctFlg")), "False", SqlDR("PLAcctFlg").ToString)
                chkMAT3.Checked = IIf(IsDBNull(SqlDR("PLAcntPrepAsperAGM")), "False", SqlDR("PLAcntPrepAsperAGM").ToString)
            End If
            SqlDR.Close()
            cnTPIT.Close()
        Else
            MysqlReader = Connect.GetReaderMysql(StrSql)

            If MysqlReader.HasRows Then
                MysqlReader.Read()
                txtNetProfit.Text = Val(MysqlReader("CoNetProfit").ToString)
                chkMAT1.Checked = IIf(IsDBNull(MysqlReader("PLAcntPrepSchedVICompAct")), "False", MysqlReader("PLAcntPrepSchedVICompAct").ToString)
                chkMAT2.Checked = IIf(IsDBNull(MysqlReader("PLAcctFlg")), "False", MysqlReader("PLAcctFlg").ToString)
                chkMAT3.Checked = IIf(IsDBNull(MysqlReader("PLAcntPrepAsperAGM")), "False", MysqlReader("PLAcntPrepAsperAGM").ToString)
            End If
            MysqlReader.Close()
            cnTPITMysql.Close()
        End If
        ' A missing row or a zero net profit makes the form fill itself from the P&L tables.
        If Val(txtNetProfit.Text) = 0 Then btnFillPl_Click(Nothing, Nothing)

L0:
        Exit Sub
L1:
        ClsError.LogError("frmMAT - LoadBookProfit")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Sums the tax and profit columns of FinPLCompany and then FinIASPL for strFinancialYear. Net
    ''' profit is the sum of both profit-after-tax totals. A negative deferred tax goes to the less
    ''' side of row 0 as a positive amount; otherwise it is added to current tax on the add side.
    ''' E.g. current 100 and deferred -20 gives add 100 and less 20; deferred 30 gives add 130.
    ''' </summary>
    Private Sub FillFromCompanyPL()
        On Error GoTo L1

        StrSql = "Select SUM(ProvisionForCurrentTax) AS ProForCurrentTax,SUM(ProfitForDeferredTax) AS ProForDeferredTax,SUM(ProfitAfterTax) AS ProAfterTax FROM FinPLCompany Where AssesseeNo=" _
                & intAssesseeNo.ToString & " AND FY='" & strFinancialYear.ToString & "'"

        Dim dtPLTable As DataTable = Connect.GetTable(StrSql)
        Dim dblProTaxPayable, dblDefTaxPayable As Double


        ' Starts at 0 so an empty result leaves a numeric net profit.
        txtNetProfit.Text = 0
        If dtPLTable.Rows.Count > 0 Then

            txtNetProfit.Text = Val(dtPLTable.Rows(0).Item("ProAfterTax").ToString)
            dblProTaxPayable = Val(dtPLTable.Rows(0).Item("ProForCurrentTax").ToString)
            dblDefTaxPayable = Val(dtPLTable.Rows(0).Item("ProForDeferredTax").ToString)
            If dblDefTaxPayable < 0 Then
                sprBookProfit_Sheet1.Cells(0, 2).Text = "Others (Specify)"
                sprBookProfit_Sheet1.Cells(0, 3).Text = -(Val(dtPLTable.Rows(0).Item("ProForDeferredTax").ToString))
            Else
                dblProTaxPayable = dblProTaxPayable + Val(dtPLTable.Rows(0).Item("ProForDeferredTax").ToString)
            End If

        End If
        If dblProTaxPayable <> 0 Then
            sprBookProfit_Sheet1.Cells(0, 0).Text = "Income-tax paid or payable or its provision including the amount of deferred tax and the provision thereof"
            sprBookProfit_Sheet1.Cells(0, 1).Text = dblProTaxPayable
        End If

        StrSql = "Select SUM(ProvisionForCurrentTax) AS ProForCurrentTax,SUM(ProfitForDeferredTax) AS ProForDeferredTax,SUM(ProfitAfterTax) AS ProAfterTax FROM FinIASPL Where AssesseeNo=" _
                & intAssesseeNo.ToString & " AND FY='" & strFinancialYear.ToString & "'"
        dtPLTable.Clear()
        dtPLTable = New DataTable
        dtPLTable = Connect.GetTable(StrSql)
        dblProTaxPayable = 0
        If dtPLTable.Rows.Count > 0 Then
            ' Adds to the total from the first table rather than replacing it.
            txtNetProfit.Text = Val(txtNetProfit.Text) + Val(dtPLTable.Rows(0).Item("ProAfterTax").ToString)
            dblProTaxPayable = Val(dtPLTable.Rows(0).Item("ProForCurrentTax").ToString)
            dblDefTaxPayable = Val(dtPLTable.Rows(0).Item("ProForDeferredTax").ToString)

            If dblDefTaxPayable < 0 Then
                sprBookProfit_Sheet1.Cells(0, 2).Text = "Others (Specify)"
                sprBookProfit_Sheet1.Cells(0, 3).Text = -(Val(dtPLTable.Rows(0).Item("ProForDeferredTax").ToString))
            Else
                dblProTaxPayable = dblProTaxPayable + Val(dtPLTable.Rows(0).Item("ProForDeferredTax").ToString)

            End If
        End If
        ' A non-zero amount here replaces what the first block wrote to row 0; it does not add to
        ' it.
        If dblProTaxPayable <> 0 Then
            sprBookProfit_Sheet1.Cells(0, 0).Text = "Income-tax paid or payable or its provision including the amount of deferred tax and the provision thereof"
            sprBookProfit_Sheet1.Cells(0, 1).Text = dblProTaxPayable
        End If


        ' This text overwrites the one btnFillPl_Click set just before calling this method.
        lblFillFrom.Text = "From Profit && Loss Account"
        ' Calls the change handler directly so the add/less totals pick up the row 0 values
        ' written above.
        Call sprBookProfit_Change(Nothing, Nothing)
L0:
        Exit Sub
L1:
        ClsError.LogError("frmMAT - FillFromCompanyPL")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Clears both totals, then sums column 1 into txtAdd and column 3 into txtLess over the first
    ''' NonEmptyRowCount rows; Val turns empty cells into 0. Each assignment fires the box's
    ''' TextChanged, so book profit is recomputed at every step. E.g. amounts 100 and 50 in column 1
    ''' give txtAdd "150".
    ''' </summary>
    Private Sub AddLessAdjTotal()
        Dim int1 As Integer

        txtAdd.Text = "" : txtLess.Text = ""
        For int1 = 0 To sprBookProfit_Sheet1.NonEmptyRowCount - 1
            txtAdd.Text = Val(txtAdd.Text) + Val(sprBookProfit_Sheet1.Cells(int1, 1).Value)
            txtLess.Text = Val(txtLess.Text) + Val(sprBookProfit_Sheet1.Cells(int1, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' Moving forward past the last cell adds a new row, so the user can keep entering adjustments.
    ''' </summary>
    Private Sub sprBookProfit_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBookProfit.Advance
        If e.AdvanceNext = True Then
            sprBookProfit_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprBookProfit_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBookProfit.Change
        AddLessAdjTotal()
    End Sub

    Private Sub txtNetProfit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetProfit.TextChanged
        ' Book profit = net profit + proviso adjustment + additions - deductions, e.g. 1000 + 0 +
        ' 150 - 50 = 1100. The four handlers share this formula so that any input change
        ' recomputes it.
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

    Private Sub txtBookProfit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBookProfit.TextChanged

        ' Companies always get a rate: 18.5% before AY 2020-21 and 15% from then on. Math.Round
        ' with 0 digits rounds halves to even.
        Select Case strAssesseeStatus
            Case "Public Company", "Private Company", "Foreign Company"
                If strAY < "2020-21" Then
                    txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.185, 0)
                Else
                    txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.15, 0)
                End If
            Case "Individual", "HUF", "AOP", "BOI", "Artificial Juridical Person"
                ' At or below 2,000,000 this branch leaves txtMAT unchanged. Above it, e.g.
                ' 2,500,000 with a positive total adjustment, the result is 462,500.
                If Val(txtBookProfit.Text) > 2000000 Then
                    If Val(txtTotalAdjustment.Text) > 0 Then
                        txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.185, 0)
                    Else
                        txtMAT.Text = 0
                    End If
                End If
            Case Else
                ' Every other status pays tax only when the total adjustment is positive;
                ' societies get 15% from AY 2023-24 and everyone else 18.5%.
                If Val(txtTotalAdjustment.Text) > 0 Then
                    If strAssesseeStatus.Contains("Society") And strAY >= "2023-24" Then
                        txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.15, 0)
                    Else
                        txtMAT.Text = Math.Round(Val(txtBookProfit.Text) * 0.185, 0)
                    End If
                Else
                    txtMAT.Text = 0
                End If
        End Select

        ' Runs after the Select, so a negative book profit always ends with zero tax.
        If Val(txtBookProfit.Text) < 0 Then txtMAT.Text = 0
    End Sub

    ''' <summary>
    ''' Hides the company-only controls and loads the three deduction totals. Each assignment fires
    ''' txtTotalAdjustment's recomputation, which feeds txtAdd and so the book profit.
    ''' </summary>
    Sub LoadAMATCDetails()
        On Error GoTo L1

        lblProfitAftTaxOrTotalIncome.Text = "Total Income"
        grpMATOther.Visible = False

        lblAdj115JB2.Visible = False : txtProvisoAdjustment.Visible = False
        ' Clearing the box makes the proviso term count as 0 in the book profit formula.
        txtProvisoAdjustment.Text = ""
        btnFillPL.Visible = False
        ' txtAdd is hidden but still filled from txtTotalAdjustment and still used in the book
        ' profit sum.
        txtAdd.Visible = False

        grb115JC.Visible = True
        lblBookProfit115JBAnd115JC.Text = "Adjusted Total Income u/s 115JC(1)"

        If strAssesseeStatus.Contains("Society") And strAY >= "2023-24" Then
            lblMAT.Text = "Alternative Minimum Tax @ 15%"
        Else
            lblMAT.Text = "Alternative Minimum Tax @ 18.5%"
        End If


        ' Net profit is taken from the tax detail form only while it is shown: income plus
        ' long-term capital gains. Otherwise txtNetProfit keeps its current value.
        If frmTaxDetail.Visible Then
            txtNetProfit.Text = Val(frmTaxDetail.txtIncome.Text) + Val(frmTaxDetail.txtLTCG.Text)
        End If


        ' Totals the deductible amounts whose Deduction text starts with any of the listed section
        ' prefixes.
        StrSql = "Select sum(DeductibleAmt) from Deduction Where AssesseeNo = " & intAssesseeNo.ToString _
            & " And AY ='" & strAY & "'" _
            & "and (Deduction Like '80L%'" _
            & "or Deduction Like '80IA%'" _
            & "or Deduction Like '80IAB%'" _
            & "or Deduction Like '80IB%'" _
            & "or Deduction Like '80IC%'" _
            & "or Deduction Like '80IE%'" _
            & "or Deduction Like '80ID%'" _
            & "or Deduction Like '80JJA%'" _
            & "or Deduction Like '80LA%'" _
            & "or Deduction Like '80QQB%'" _
            & "or Deduction Like '80RRB%'" _
            & "or Deduction Like '80JAA%')"

        txtDeductionChapVI.Text = Val(Connect.GetSqlvalue(StrSql, Nothing))

        ' Sums the business adjustments recorded under sections 10A and 10AA.
        StrSql = "SELECT sum(Amount) as Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString _
            & " AND AY = '" & strAY & "'" _
            & " AND SectionName in( '10A','10AA')"
        txtDeduction10A.Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)

        ' Reads Deduction35AD from the same general-info row that SaveData rewrites.
        StrSql = "SELECT Deduction35AD FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString _
            & " AND AY = '" & strAY & "'"
        txtDed35AD.Text = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)
L0:
        Exit Sub
L1:
        ClsError.LogError("frmMAT - LoadMATDetails()")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub txtDeductionChapVI_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeductionChapVI.TextChanged
        ' Total adjustment is the sum of the three deduction boxes, e.g. 100 + 50 + 0 = 150. The
        ' same formula sits in the 10A and 35AD handlers.
        txtTotalAdjustment.Text = Val(txtDeductionChapVI.Text) + Val(txtDeduction10A.Text) + Val(txtDed35AD.Text)
    End Sub

    Private Sub txtDeduction10A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeduction10A.TextChanged
        txtTotalAdjustment.Text = Val(txtDeductionChapVI.Text) + Val(txtDeduction10A.Text) + Val(txtDed35AD.Text)
    End Sub

    Private Sub txtTotalAdjustment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalAdjustment.TextChanged
        ' Copies the total into txtAdd, which is how deductions enter the book profit on the
        ' non-company path.
        txtAdd.Text = Val(txtTotalAdjustment.Text)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Call SaveData()
    End Sub

    ''' <summary>
    ''' Replaces the saved data by delete-then-insert. After the DELETE, the SELECT returns an empty
    ''' table that only supplies the schema for NewRow, and UpdateDataSet writes the added row using
    ''' that same query. Checkboxes are stored as the text "True"/"False" so the loader can convert
    ''' them back.
    ''' </summary>
    Sub SaveData()
        On Error GoTo L1

        Dim RstAOPCoTrustGenInfo As DataTable
        Dim drBookProfit As DataRow
        Dim int1 As Integer

        StrSql = "DELETE FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString _
            & " AND AY = '" & strAY & "'"
        Connect.RunSql(StrSql)

        StrSql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString _
            & " AND AY = '" & strAY & "'"

        RstAOPCoTrustGenInfo = Connect.GetTable(StrSql)
        drBookProfit = RstAOPCoTrustGenInfo.NewRow

        drBookProfit("AssesseeNo") = intAssesseeNo : drBookProfit("AY") = strAY
        drBookProfit("CoNetProfit") = Val(txtNetProfit.Text)
        drBookProfit("CoProvisoAdjustment") = Val(txtProvisoAdjustment.Text)
        drBookProfit("DeductionChapVI") = Val(txtDeductionChapVI.Text)
        drBookProfit("Deduction10A") = Val(txtDeduction10A.Text)
        drBookProfit("Deduction35AD") = Val(txtDed35AD.Text)
        drBookProfit("CoBookProfit") = Val(txtBookProfit.Text)
        drBookProfit("CoSurcharge") = Val(txtSurcharge.Text)
        drBookProfit("CoEdu") = Val(txtEducess.Text)
        drBookProfit("COTotTax") = Val(txtTotTax.Text)
        drBookProfit("CoMat") = Val(txtMAT.Text)
        drBookProfit("PLAcntPrepSchedVICompAct") = IIf(chkMAT1.Checked = True, "True", "False")
        drBookProfit("PLAcctFlg") = IIf(chkMAT2.Checked = True, "True", "False")
        drBookProfit("PLAcntPrepAsperAGM") = IIf(chkMAT3.Checked = True, "True", "False")
        RstAOPCoTrustGenInfo.Rows.Add(drBookProfit)
        Connect.UpdateDataSet(StrSql, RstAOPCoTrustGenInfo)

        ' grb115JC is hidden only on the company path, so only companies rewrite their adjustment
        ' rows.
        If grb115JC.Visible = False Then
            'delete all rows from BookProfitAdjustment table for current Assessee No and AY
            StrSql = "DELETE FROM BookProfitAdjustment WHERE AssesseeNo = " & intAssesseeNo.ToString _
                & " AND AY = '" & strAY & "'"
            Connect.RunSql(StrSql)

            'insert all the rows of the spread into table
            StrSql = "SELECT * FROM BookProfitAdjustment WHERE AssesseeNo = " & intAssesseeNo.ToString _
                & " AND AY = '" & strAY & "'"

            RstAOPCoTrustGenInfo.Clear()
            ' Reuses the variable to hold the empty BookProfitAdjustment table fetched after the
            ' delete.
            RstAOPCoTrustGenInfo = Connect.GetTable(StrSql)

            ' Uses the same NonEmptyRowCount bound as AddLessAdjTotal, so the saved rows are the
            ' ones that were totalled.
            For int1 = 0 To sprBookProfit_Sheet1.NonEmptyRowCount - 1
                drBookProfit = RstAOPCoTrustGenInfo.NewRow

                drBookProfit("AssesseeNo") = intAssesseeNo : drBookProfit("AY") = strAY
                drBookProfit("PositiveAdjustment") = sprBookProfit_Sheet1.Cells(int1, 0).Text
                drBookProfit("PositiveAmt") = Val(sprBookProfit_Sheet1.Cells(int1, 1).Value)
                drBookProfit("NegativeAdjustment") = sprBookProfit_Sheet1.Cells(int1, 2).Text
                drBookProfit("NegativeAmt") = Val(sprBookProfit_Sheet1.Cells(int1, 3).Value)
                RstAOPCoTrustGenInfo.Rows.Add(drBookProfit)
            Next
            Connect.UpdateDataSet(StrSql, RstAOPCoTrustGenInfo)
        End If
        ' Reached only when saving succeeds; after an error the handler exits at L0 and the form
        ' stays open.
        Me.Close()

L0:
        Exit Sub
L1:
        ClsError.LogError("frmMAT - TsbSave_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub
    Public Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing always saves first; SaveData closes the form on success, and this Close covers
        ' the error case.
        Call btnSave_Click(sender, e)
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

    Private Sub btnFillPl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillPL.Click
        lblFillFrom.Text = "From P&&L a/c"
        lblFillFrom.Visible = True
        FillFromCompanyPL()
    End Sub

    Private Sub txtDed35AD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDed35AD.TextChanged
        txtTotalAdjustment.Text = Val(txtDeductionChapVI.Text) + Val(txtDeduction10A.Text) + Val(txtDed35AD.Text)
    End Sub

    Private Sub sprBookProfit_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprBookProfit.ComboCloseUp
        ' Sends Tab after a combo selection so focus moves to the next cell.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub txtMAT_TextChanged(sender As Object, e As EventArgs) Handles txtMAT.TextChanged
        Call Total()
    End Sub
    ''' <summary>
    ''' Surcharge comes from CalcSCMAT using the tax and the book profit; a negative surcharge is
    ''' clamped to 0. Cess is (tax + surcharge) × dblCessRate, rounded and clamped the same way, and
    ''' total tax is the sum of the three. E.g. tax 1000, surcharge 0 and a rate of 0.04 give cess
    ''' 40 and total 1040.
    ''' </summary>
    Private Sub Total()
        Dim DtTaxrate As DataTable
        If strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Foreign Company" Then
            txtSurcharge.Text = Math.Round(CalcSCMAT(Val(txtMAT.Text), Val(txtBookProfit.Text)))
        Else
            StrSql = "Select * from TaxRate where AY='" & strAY & "'"
            DtTaxrate = Connect.GetTable(StrSql)
            txtSurcharge.Text = Math.Round(CalcSCMAT(Val(txtMAT.Text), Val(txtBookProfit.Text)))
        End If
        If Val(txtSurcharge.Text) < 0 Then txtSurcharge.Text = 0
        txtEducess.Text = Math.Round((Val(txtMAT.Text) + Val(txtSurcharge.Text)) * dblCessRate)
        If Val(txtEducess.Text) < 0 Then txtEducess.Text = 0
        txtTotTax.Text = Val(txtMAT.Text) + Val(txtSurcharge.Text) + Val(txtEducess.Text)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Opens the tutorial document through the shell, so it shows in the default browser or
        ' viewer.
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/tutorials/10.mat-and-amt.pdf")
    End Sub
End Class
