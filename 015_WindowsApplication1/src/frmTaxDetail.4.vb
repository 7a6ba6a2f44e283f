' Loads the tax detail form for one assessee and assessment year, filling module-level state that
' the rest of the form reads. It reads option flags from dtOption, works out business income,
' 115BA choice and audit status, picks a due date, then runs tax recalculation and interest
' routines in a fixed order. In advance-tax mode its inputs come from frmAdvanceTax and it stops
' early. Otherwise it goes on to show warnings and, for Individual, HUF, AOP, BOI and Artificial
' Juridical Person from the regime-comparison year onward, computes tax under the regime not
' chosen and shows it in a tooltip on picNewRegime. Last, it may override the suggested ITR form.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports WindowsApplication1.clsBAL
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports WindowsApplication1.BriteRexMain
Imports System.Net.WebRequestMethods
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Interactions
Imports OpenQA.Selenium.Support.UI
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Web

Imports BriteRex.API21
Imports MySql.Data.MySqlClient

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

#Region "Form Events"

    ''' <summary>
    ''' Load handler. It sets shared fields such as blnBPIncome, blnAuditedReturn, bln92E, str115BA,
    ''' dblGrossTotalIncome, dblNewRegimeIncome, dblNewRegimTax and dbl87ARebateNew. Routines called
    ''' later in this handler read these fields, so the order of steps here matters.
    ''' </summary>
    Private Sub frmTaxDetail_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form see key events before the focused control does.
        Me.KeyPreview = True
        DefaultSettings()
        ' blnFormLoad stays True until the statement of income has been shown near the end of the
        ' handler, so any code run in between sees the form as still loading.
        blnFormLoad = True
        ' Both values are reset on every load, so nothing from an earlier assessee carries over
        ' into this calculation.
        blnSlabRateCalculation = True
        dblLTCG112AInc = 0

        ' The basic-limit checkbox starts hidden and is shown only for trust, AOP, BOI and
        ' artificial juridical person statuses in the newer years. All strAY tests here compare
        ' "YYYY-YY" labels as strings, which gives the right order only because every label has
        ' the same fixed width.
        ChkBasicLimit.Visible = False
        If strAY >= "2025-26" Then
            If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Artificial Juridical Person" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                ChkBasicLimit.Visible = True
            End If
        End If

        ' DataTable.Select filters dtOption on KeyName. When the key is absent,
        ' blnDoNotCalSCandCessOnDTAAIncome keeps whatever value it already had. The string options
        ' below fall back to "False" instead.
        If dtOption.Select("KeyName = 'DoNotCalSCforDTAA'").Length > 0 Then
            ' The stored KeyValue is compared with the Boolean True through VB's loose comparison,
            ' so a value such as "True" or 1 sets the flag.
            If dtOption.Select("KeyName = 'DoNotCalSCforDTAA'")(0)("KeyValue") = True Then
                blnDoNotCalSCandCessOnDTAAIncome = True
            Else
                blnDoNotCalSCandCessOnDTAAIncome = False
            End If
        End If


        ' Each remaining option is kept as a string, "True" or "False", not as a Boolean, so code
        ' that reads str234Cfor89Relief, strReCal234C, strReport234C or strAOPSC must compare
        ' against text.
        If dtOption.Select("KeyName ='Ref89'").Length > 0 Then
            str234Cfor89Relief = dtOption.Select("KeyName ='Ref89'")(0)("KeyValue").ToString
        Else
            str234Cfor89Relief = "False"
        End If

        If dtOption.Select("KeyName ='ReCal234C'").Length > 0 Then
            strReCal234C = dtOption.Select("KeyName ='ReCal234C'")(0)("KeyValue").ToString
        Else
            strReCal234C = "False"
        End If

        If dtOption.Select("KeyName ='234CReport'").Length > 0 Then
            strReport234C = dtOption.Select("KeyName ='234CReport'")(0)("KeyValue").ToString
        Else
            strReport234C = "False"
        End If

        If dtOption.Select("KeyName ='AOPSC'").Length > 0 Then
            strAOPSC = dtOption.Select("KeyName ='AOPSC'")(0)("KeyValue").ToString
        Else
            strAOPSC = "False"
        End If

        Dim StrDueDate As String
        Dim i As Integer
        ' In advance-tax mode the business flag and the 115BA choice come from the dtTaxDetails
        ' row and the open frmAdvanceTax form, not from the database. dtTaxDetails must already
        ' have a row, or Rows(0) throws.
        If blnAdvTaxCalc = True Then
            If Val(dtTaxDetails.Rows(0)("BussIncome").ToString) <> 0 Then
                Me.blnBPIncome = True
            End If
            ' The three checks run in sequence, so when more than one box is ticked the last one
            ' wins. For example, with both the 22% and 15% boxes ticked, str115BA ends up as
            ' "115BAB".
            If frmAdvanceTax.chkTax25Per.Checked Then
                str115BA = "115BA"
            End If
            If frmAdvanceTax.chkTax22Per.Checked Then
                str115BA = "115BAA"
            End If
            If frmAdvanceTax.chkTax15Per.Checked Then
                str115BA = "115BAB"
            End If
        Else

            ' The query text is built by joining strings. intAssesseeNo is numeric, and strAY is
            ' placed inside quotes.
            StrSql = "Select BookOfAccount,Opting115BA,TotalTurnOver,AuditSection from BusinessProfessionDetails where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
            If blnIsMySql = False Then
                ' Any row at all sets blnBPIncome. The loop keeps str115BA and blnTurnOver from
                ' each row it reads and stops at the first row whose BookOfAccount is "Audited".
                ' If no row is audited, the values from the last row stay and blnAuditedReturn
                ' ends False.
                Dim dtrBPDetail As SqlDataReader = GetReader(StrSql)
                If dtrBPDetail.HasRows = True Then
                    blnBPIncome = True
                    Do While dtrBPDetail.Read
                        str115BA = dtrBPDetail("Opting115BA").ToString
                        ' TotalTurnOver is read as text, so only the exact string "True" sets
                        ' blnTurnOver.
                        blnTurnOver = IIf(dtrBPDetail("TotalTurnOver").ToString = "True", True, False)
                        If dtrBPDetail("BookOfAccount").ToString = "Audited" Then
                            blnAuditedReturn = True
                            ' A 92E audit section sets bln92E, and this moves the due-date lookup
                            ' below to the col4 column.
                            If dtrBPDetail("AuditSection").ToString = "92E" Then
                                bln92E = True
                            End If
                            dtrBPDetail.Close()
                            Exit Do
                        Else
                            blnAuditedReturn = False
                        End If
                    Loop
                End If
                dtrBPDetail.Close()
            Else
                ' This is the MySQL path with the same row loop, for when blnIsMySql is set. It
                ' reads the same four columns, but it does not look at AuditSection.
                Dim dtrBPDetail As MySqlDataReader = GetReaderMysql(StrSql)
                If dtrBPDetail.HasRows = True Then
                    blnBPIncome = True
                    Do While dtrBPDetail.Read
                        str115BA = dtrBPDetail("Opting115BA").ToString
                        blnTurnOver = IIf(dtrBPDetail("TotalTurnOver").ToString = "True", True, False)
                        If dtrBPDetail("BookOfAccount").ToString = "Audited" Then
                            blnAuditedReturn = True
                            dtrBPDetail.Close()
                            Exit Do
                        Else
                            blnAuditedReturn = False
                        End If
                    Loop
                End If
                dtrBPDetail.Close()

            End If
        End If

        ' The MAT credit flag is set only for the 115BAA or 115BAB choices, and only from the
        ' listed year onward. It is never cleared here.
        If strAY >= "2020-21" And (str115BA = "115BAA" Or str115BA = "115BAB") Then
            bnlMATCreditNotAllowable = True
        End If

        ' dtIncomeAfterSetoff holds every BfLossesSetOff row for this assessee and year. Later
        ' calculation routines can read it.
        StrSql = "select * from BfLossesSetOff where AssesseeNo='" + intAssesseeNo.ToString() + "' and AY='" + strAY + "'"
        dtIncomeAfterSetoff = GetTable(StrSql)

        StrSql = "select sum(CurrYearIncome) from CurrSetOff where AssesseeNo='" + intAssesseeNo.ToString() + "' and AY='" + strAY + "'"
        ' Val turns a NULL or empty SUM into 0, so an assessee with no CurrSetOff rows gets a
        ' gross total income of 0.
        dblGrossTotalIncome = Val(GetSqlvalue(StrSql))

        ' LoadData runs only after the set-off table and gross total income above are in place.
        LoadData()

        ' In advance-tax mode, TDS and deduction are copied from frmAdvanceTax. In normal mode,
        ' both TDS figures are sums over TDSDetails, and an empty result becomes 0.
        ' dblTDSCarriedFWD is set only in normal mode.
        If blnAdvTaxCalc = True Then
            txtTDS.Text = Val(frmAdvanceTax.txtTDS.Text)
            dblDeduction = Val(frmAdvanceTax.txtDedcution.Text)
            txtDedcution.Text = dblDeduction
        Else
            StrSql = "select sum(AmountClaimed) from TDSDetails where AssesseeNo='" + intAssesseeNo.ToString() + "' and AY='" + strAY + "'"
            txtTDS.Text = Val(GetSqlvalue(StrSql).ToString)

            StrSql = "select sum(AmountCarryfd) from TDSDetails where AssesseeNo='" + intAssesseeNo.ToString() + "' and AY='" + strAY + "'"
            dblTDSCarriedFWD = Val(GetSqlvalue(StrSql).ToString)
        End If

        ' Trusts, AOPs and co-operative societies not yet marked as audited count as audited if
        ' any OtherAuditDetail row exists. Failing that, they count as audited if
        ' OtherAuditReportDetail holds a value that IsDate accepts.
        If (strAssesseeStatus.EndsWith("AOP(Trust)") Or strAssesseeStatus.EndsWith("Trust/Institution Regd u/s 12A") Or strAssesseeStatus.EndsWith("AOP") Or strAssesseeStatus.EndsWith("Co-operative Society")) And blnAuditedReturn = False Then
            StrSql = "Select Count(*) from OtherAuditDetail where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
            If Val(GetSqlvalue(StrSql).ToString) > 0 Then
                blnAuditedReturn = True
            End If
            If blnAuditedReturn = False Then
                StrSql = "Select AuditDate from OtherAuditReportDetail where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
                If IsDate(GetSqlvalue(StrSql).ToString) = True Then
                    blnAuditedReturn = True
                End If
            End If
        End If

        ' The due date comes from one column of the Master 'DueDate' row for the year. col4 is
        ' used for 92E cases (the assessee flag or bln92E), col3 for audited returns or statuses
        ' ending in "Company", and col2 for everyone else.
        If dtAssessee.Rows(0)("ReturnFile92E").ToString = "True" Or bln92E = True Then
            StrSql = "select col4 from Master where Description='DueDate' and col1='" + strAY + "'"
        Else
            If blnAuditedReturn = True Or UCase(strAssesseeStatus.EndsWith("Company")) = True Then
                StrSql = "select col3 from Master where Description='DueDate' and col1='" + strAY + "'"
            Else
                StrSql = "select col2 from Master where Description='DueDate' and col1='" + strAY + "'"
            End If
        End If
        StrDueDate = GetSqlvalue(StrSql).ToString
        ' Two specific stored due dates are swapped for fixed later dates, one of them only when
        ' PAState is Kerala. Any other valid date is used as stored.
        If IsDate(StrDueDate) Then
            If (UCase(dtAssessee.Rows(0)("PAState").ToString) = "KERALA" And StrDueDate = "31/08/2018") Then
                mskDueDate.Text = "15/09/2018"
            Else
                If StrDueDate = "31/10/2025" Then
                    mskDueDate.Text = "10/12/2025"
                Else
                    mskDueDate.Text = StrDueDate
                End If
            End If
        Else
            ' This is the empty mask pattern. It also makes the IsDate checks further down fail,
            ' so the regime warnings are skipped.
            mskDueDate.Text = "  /  /"
        End If
        ' If no return date has been entered, it defaults to today. The stale-date warning below
        ' compares against this value.
        If mskReturnDate.Text = "  /  /" Then
            mskReturnDate.Text = Date.Now
        End If
        ' From the newest year band, business income without an audit forces the due date to a
        ' fixed day in the year held in strAYLeft. This overrides the Master lookup above.
        If strAY >= "2026-27" Then
            If blnBPIncome = True And blnAuditedReturn = False Then
                mskDueDate.Text = "31/08/" + strAYLeft
            End If
        End If
        ' The recalculation runs first, and 234A interest comes straight after. The 234C and 234B
        ' routines run only after the txtTaxAftTDS test below.
        ReCalculateTaxDetails()
        CalculateInterest234A()

        ' 234C and 234B run only when tax after TDS is above 10,000, and always in that order.
        ' Resident senior citizens skip both unless they have business income. For example, a
        ' payable of 8,000 runs neither.
        If Val(txtTaxAftTDS.Text) > 10000 Then
            If strResStatus = "Resident" And blnSeniorCitizen = True Then
                If blnBPIncome = False Then
                Else
                    CalculateInterest234C()
                    CalculateInterest234B()
                End If
            Else
                CalculateInterest234C()
                CalculateInterest234B()
            End If

        End If
        ' 234F and exempt income are worked out for every assessee, whatever the payable amount.
        CalculateInterest234F()
        CalExemptIncome()

        ' Which ITR form names are offered depends on the year. Older years also list ITR-2A and
        ' ITR-4S.
        If strAY >= "2017-18" Then
            cboReturn.Items.AddRange(New String() {"ITR-1", "ITR-2", "ITR-3", "ITR-4", "ITR-5", "ITR-6", "ITR-7"})
        Else
            cboReturn.Items.AddRange(New String() {"ITR-1", "ITR-2", "ITR-2A", "ITR-3", "ITR-4", "ITR-4S", "ITR-5", "ITR-6", "ITR-7"})
        End If

        ' ITRApplicability runs after the list is filled. The LTCG112AOnly block at the end of the
        ' handler can still overwrite cboReturn.Text.
        ITRApplicability()

        ShowGrbStatementofIncome()
        blnFormLoad = False

        ' Advance-tax mode stops here. Notes, the date and regime warnings, the title text, the
        ' regime comparison tooltip, the AOP/BOI notice and the ITR override are all skipped.
        If blnAdvTaxCalc = True Then
            blnTaxDetailsItemChanged = True
            Exit Sub
        End If


        StrSql = "Select Notes from Remarks where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' Notes are loaded after the form counts as loaded, and blnTaxDetailsItemChanged is set
        ' True straight afterwards in both exit paths.
        txtNotes.Text = GetSqlvalue(StrSql)
        blnTaxDetailsItemChanged = True

        ' index stays -1 unless strAY appears in column 0 of the assessee index grid, and then it
        ' becomes 0. Only that grid entry holds back the stale return-date warning below.
        Dim index As Integer = -1
        For i = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            If strAY = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 0).Text Then
                index = 0
                Exit For
            End If

        Next

        ' When DoNotShowExportMsg is "True", all pop-up messages in this handler are skipped. The
        ' calculations still run.
        If DoNotShowExportMsg = "True" Then
        Else
            If IsDate(mskReturnDate.Text) And IsDate(mskDueDate.Text) Then
                ' For the listed statuses in the newer years, a return date after the due date
                ' triggers a warning if the old regime is chosen. For every other case it triggers
                ' the opposite warning if the new regime is chosen.
                If strAY >= "2024-25" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or
                    strAssesseeStatus = "Artificial Juridical Person") Then
                    If CDate(mskReturnDate.Text) > CDate(mskDueDate.Text) And blnNewTaxRegime = False Then
                        ShowMessage("Dear user, You can not opt Old Tax Regime option after Return filing due date. Please select New Tax Regime.")
                    End If
                Else
                    If CDate(mskReturnDate.Text) > CDate(mskDueDate.Text) And blnNewTaxRegime = True Then
                        ShowMessage("Dear user, You can not opt New Tax Regime option after Return filing due date. Please select Old Tax Regime.")
                    End If
                End If
            End If
        End If

        Dim intMonths As Integer
        If DoNotShowExportMsg = "True" Then
        Else
            If index <> 0 And Val(txtTaxAftTDS.Text) > 0 Then
                ' DateDiff with DateInterval.Month counts month boundaries crossed, not full
                ' 30-day spans. A return date on the last day of a month compared with the first
                ' day of the next month already gives 1 and shows the warning.
                intMonths = DateDiff(DateInterval.Month, CDate(mskReturnDate.Text), CDate(Date.Now.ToString("dd/MM/yyyy")))
                If intMonths >= 1 Then
                    ShowErrorMessage("Please update your Return Filed On Date from 234A Details For correct interest calculation. If Return Is already filed Then update Return Filing status In Assessee Index.")
                End If
            End If
        End If


        ' labSeniorCitizen is appended as is, and the audited and new-regime suffixes follow it.
        Me.Text = "TaxPro IT - Tax Details - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
        If blnAuditedReturn = True Then
            Me.Text += " (Audited Return)"
        End If

        ' This block works out the tax under the regime the assessee did not choose, for display
        ' only. It writes columns 4 and 6 of both grids and sets dblNewRegimeIncome,
        ' dblNewRegimTax, dblNewRegimeSurcharge, dbl87ARebateNew and dblTaxOldNew. totalIncome
        ' holds regular income only, and totaltax holds the slab tax on it.
        If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person") Then
            Dim totaltax As Double = 0.0
            Dim totalIncome As Double = 0.0
            If blnNewTaxRegime = True Then
                Me.Text += "(Opted New Tax Regime)"
            End If
            ' The old regime is chosen, so what is computed here is the new-regime figure.
            If blnNewTaxRegime = False Then
                StrSql = "select count(*) from NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                Dim CountNewTaxRegime As Double = 0
                CountNewTaxRegime = Val(GetSqlvalue(StrSql).ToString)

                StrSql = "select * from NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                Dim DtNewRegINC As DataTable
                DtNewRegINC = GetTable(StrSql)
                ' Where there is more than one NewTaxRegimeInc row for this assessee and year, the
                ' self-join deletes every row with a higher RowId. Only the lowest RowId row is
                ' left for the sum that follows.
                If CountNewTaxRegime > 1 Then
                    StrSql = "DELETE A FROM NewTaxRegimeInc A JOIN NewTaxRegimeInc B ON A.AssesseeNo = B.AssesseeNo  AND A.AY = B.AY AND A.RowId > B.RowId WHERE A.AssesseeNo =" & intAssesseeNo.ToString & " and A.AY='" & strAY.ToString & "'"
                    RunSql(StrSql)
                End If

                ' The income is the summed after-set-off heads minus ChaptVIADed. Val gives 0 when
                ' no row exists.
                StrSql = "Select Sum(SalaryIncAftSetoff+HPIncAftSetoff+BPIncAftSetoff+OSIncAftSetoff+SpeculationAftSetOff+SpecifiedAftSetoff+STCGAppAfterSetoff-ChaptVIADed) as Income from  NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dblNewRegimeIncome = Val(GetSqlvalue(StrSql).ToString)
                ' Race-horse profit is added on top of the database sum when the field is
                ' non-zero.
                If Val(txtRaceHorsesProfit.Text) <> 0 Then
                    dblNewRegimeIncome = Val(GetSqlvalue(StrSql).ToString) + Val(txtRaceHorsesProfit.Text)
                End If
                totalIncome = dblNewRegimeIncome
                ' Cell (4,4) holds the regular income rounded to the nearest 10. The basic-limit
                ' allocation below reads it as its starting point.
                sprTaxDetails_Sheet1.Cells(4, 4).Value = RoundNumberToNearest10(dblNewRegimeIncome)
                ' Agricultural income above 5,000 is taken into account by charging tax on income
                ' plus agricultural income, minus tax on a fixed base plus agricultural income.
                ' For example, income 800,000 and agri 100,000 give CalcIndTax_NewRegime(900,000)
                ' − CalcIndTax_NewRegime(400,000) in the later years.
                If dblAgri > 5000 Then
                    If strAY >= "2024-25" Then
                        dblNewRegimTax = CalcIndTax_NewRegime(dblNewRegimeIncome + IIf(dblAgri > 5000, dblAgri, 0)) - CalcIndTax_NewRegime(300000 + IIf(dblAgri > 5000, dblAgri, 0))
                    Else
                        dblNewRegimTax = CalcIndTax_NewRegime(dblNewRegimeIncome + IIf(dblAgri > 5000, dblAgri, 0)) - CalcIndTax_NewRegime(250000 + IIf(dblAgri > 5000, dblAgri, 0))
                    End If
                Else
                    dblNewRegimTax = CalcIndTax_NewRegime(dblNewRegimeIncome)
                End If
                totaltax = dblNewRegimTax
                ' LTCG is added to the displayed income only after the slab tax is fixed, so it
                ' never raises the slab tax itself.
                dblNewRegimeIncome += Val(txtLTCG.Text)
                ' The 111A short-term gain is split between rows 1 and 8. Each row gets the total
                ' minus the other row's column 1 value when that value is positive, and otherwise
                ' its stored after-set-off figure. For example, a total of 100,000 with cell (8,1)
                ' at 40,000 puts 60,000 in row 1.
                If Val(txtSTCG111A.Text) > 0 Then
                    If Val(sprTaxDetails_Sheet1.Cells(8, 1).Value) > 0 Then
                        sprTaxDetails_Sheet1.Cells(1, 4).Value = RoundNumberToNearest10(Val(txtSTCG111A.Text) - Val(sprTaxDetails_Sheet1.Cells(8, 1).Value))
                    Else
                        sprTaxDetails_Sheet1.Cells(1, 4).Value = dblSTCGIncomeAftSetoff111A
                    End If
                    If Val(sprTaxDetails_Sheet1.Cells(1, 1).Value) > 0 Then
                        sprTaxDetails_Sheet1.Cells(8, 4).Value = RoundNumberToNearest10(Val(txtSTCG111A.Text) - Val(sprTaxDetails_Sheet1.Cells(1, 1).Value))
                    Else
                        sprTaxDetails_Sheet1.Cells(8, 4).Value = dblSTCG20IncomeAftSetoff111A
                    End If
                End If
                If Val(txtSTCG30.Text) > 0 Then
                    sprTaxDetails_Sheet1.Cells(2, 4).Value = RoundNumberToNearest10(Val(txtSTCG30.Text))
                End If

                ' Row 0 is the 10% LTCG after set-off, less the 112A income, and it never goes
                ' below 0.
                sprLTCG_Sheet1.Cells(0, 4).Value = Val(dblLTCG10AfterSetoff) - Val(dblLTCG112AInc)
                If CDbl(sprLTCG_Sheet1.Cells(0, 4).Value) < 0 Then
                    sprLTCG_Sheet1.Cells(0, 4).Value = 0
                End If
                sprLTCG_Sheet1.Cells(1, 4).Value = dblLTCG20AfterSetoff
                ' The 112A income above 125,000 goes to whichever row, 4 or 2, has the larger
                ' after-set-off amount, less the other row's amount, with a floor of 0. For
                ' example, 112A income of 300,000 with parts of 250,000 and 50,000 gives row 4
                ' 175,000 − 50,000 = 125,000, and row 2 gets 50,000.
                If strAY >= "2025-26" Then
                    If dblLTCG112A125AftSetoff > dblLTCG112A10AftSetoff Then
                        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(Val(dblLTCG112AInc) - 125000 > 0, Val(dblLTCG112AInc) - 125000, 0)
                        If dblLTCG112A10AftSetoff > 0 Then
                            sprLTCG_Sheet1.Cells(4, 4).Value = sprLTCG_Sheet1.Cells(4, 4).Value - dblLTCG112A10AftSetoff
                            If sprLTCG_Sheet1.Cells(4, 4).Value < 0 Then
                                sprLTCG_Sheet1.Cells(4, 4).Value = 0
                            End If
                            sprLTCG_Sheet1.Cells(2, 4).Value = dblLTCG112A10AftSetoff
                        End If
                    Else
                        sprLTCG_Sheet1.Cells(2, 4).Value = IIf(Val(dblLTCG112AInc) - 125000 > 0, Val(dblLTCG112AInc) - 125000, 0)
                        If dblLTCG112A125AftSetoff > 0 Then
                            sprLTCG_Sheet1.Cells(2, 4).Value = sprLTCG_Sheet1.Cells(2, 4).Value - dblLTCG112A125AftSetoff
                            If sprLTCG_Sheet1.Cells(2, 4).Value < 0 Then
                                sprLTCG_Sheet1.Cells(2, 4).Value = 0
                            End If
                            sprLTCG_Sheet1.Cells(4, 4).Value = dblLTCG112A125AftSetoff
                        End If
                    End If
                    sprLTCG_Sheet1.Cells(5, 4).Value = dblLTCGNormal125AftSetoff
                Else
                    ' Before the split years, only row 2 is filled, with 112A income above
                    ' 100,000. For example, 180,000 gives 80,000, and 90,000 gives 0.
                    sprLTCG_Sheet1.Cells(2, 4).Value = IIf(Val(dblLTCG112AInc) - 100000 > 0, Val(dblLTCG112AInc) - 100000, 0)
                End If

                ' The limit used to offset special-rate income is 300,000, rising to 400,000 in
                ' the newest year band.
                Dim basiclimit As Long = 300000
                If strAY >= "2026-27" Then
                    basiclimit = 400000
                End If

                Dim base_excemption_limit As Long
                base_excemption_limit = 0
                ' Any part of the limit not used by regular income becomes base_excemption_limit
                ' and is written to (4,6). Otherwise (4,6) repeats the regular income. For
                ' example, regular income 250,000 against 300,000 leaves 50,000.
                If basiclimit > sprTaxDetails_Sheet1.Cells(4, 4).Value Then
                    base_excemption_limit = (basiclimit - CDbl(sprTaxDetails_Sheet1.Cells(4, 4).Value))
                    sprTaxDetails_Sheet1.Cells(4, 6).Value = base_excemption_limit
                Else
                    sprTaxDetails_Sheet1.Cells(4, 6).Value = sprTaxDetails_Sheet1.Cells(4, 4).Value
                End If

                ' The unused limit is used up against special-rate rows in a fixed order: STCG row
                ' 2, LTCG row 1, STCG row 8, STCG row 1, LTCG rows 4 and 5, LTCG row 2, and last
                ' LTCG row 0. Each row's column 6 gets the smaller of the remainder and its column
                ' 4 amount.
                If base_excemption_limit > 0 Then
                    If Val(sprTaxDetails_Sheet1.Cells(2, 4).Value) > 0 Then
                        ' Worked step: with 50,000 left and row 2 holding 30,000, column 6 gets
                        ' 30,000 and 20,000 is carried on. If LTCG row 1 then holds 80,000, its
                        ' column 6 gets 20,000 and the remainder reaches 0.
                        If base_excemption_limit >= Val(sprTaxDetails_Sheet1.Cells(2, 4).Value) Then
                            sprTaxDetails_Sheet1.Cells(2, 6).Value = Val(sprTaxDetails_Sheet1.Cells(2, 4).Value)
                            base_excemption_limit = base_excemption_limit - Val(sprTaxDetails_Sheet1.Cells(2, 4).Value)
                        Else
                            sprTaxDetails_Sheet1.Cells(2, 6).Value = base_excemption_limit
                            base_excemption_limit = 0
                        End If
                    End If
                End If
                If base_excemption_limit > 0 Then
                    If Val(sprLTCG_Sheet1.Cells(1, 4).Value) > 0 Then
                        If base_excemption_limit >= Val(sprLTCG_Sheet1.Cells(1, 4).Value) Then
                            sprLTCG_Sheet1.Cells(1, 6).Value = Val(sprLTCG_Sheet1.Cells(1, 4).Value)
                            base_excemption_limit = base_excemption_limit - Val(sprLTCG_Sheet1.Cells(1, 4).Value)
                        Else
                            sprLTCG_Sheet1.Cells(1, 6).Value = base_excemption_limit
                            base_excemption_limit = 0
                        End If
                    End If
                End If


                If strAY >= "2025-26" Then
                    If base_excemption_limit > 0 Then
                        If Val(sprTaxDetails_Sheet1.Cells(8, 4).Value) > 0 Then
                            If base_excemption_limit >= Val(sprTaxDetails_Sheet1.Cells(8, 4).Value) Then
                                sprTaxDetails_Sheet1.Cells(8, 6).Value = Val(sprTaxDetails_Sheet1.Cells(8, 4).Value)
                                base_excemption_limit = base_excemption_limit - Val(sprTaxDetails_Sheet1.Cells(8, 4).Value)
                            Else
                                sprTaxDetails_Sheet1.Cells(8, 6).Value = base_excemption_limit
                                base_excemption_limit = 0
                            End If
                        Else
                            ' If row 8's column 4 is not positive, the stored 111A after-set-off
                            ' figure is used as the amount instead. Only column 6 is written, and
                            ' column 4 stays as it is.
                            If dblSTCG20IncomeAftSetoff111A > 0 Then
                                If base_excemption_limit >= dblSTCG20IncomeAftSetoff111A Then
                                    sprTaxDetails_Sheet1.Cells(8, 6).Value = dblSTCG20IncomeAftSetoff111A
                                    base_excemption_limit = base_excemption_limit - dblSTCG20IncomeAftSetoff111A
                                Else
                                    sprTaxDetails_Sheet1.Cells(8, 6).Value = base_excemption_limit
                                    base_excemption_limit = 0
                                End If
                            End If
                        End If

                    End If
                End If
                If base_excemption_limit > 0 Then
                    If Val(sprTaxDetails_Sheet1.Cells(1, 4).Value) > 0 Then
                        If base_excemption_limit >= Val(sprTaxDetails_Sheet1.Cells(1, 4).Value) Then
                            sprTaxDetails_Sheet1.Cells(1, 6).Value = Val(sprTaxDetails_Sheet1.Cells(1, 4).Value)
                            base_excemption_limit = base_excemption_limit - Val(sprTaxDetails_Sheet1.Cells(1, 4).Value)
                        Else
                            sprTaxDetails_Sheet1.Cells(1, 6).Value = base_excemption_limit
                            base_excemption_limit = 0
                        End If
                    End If
                End If


                If strAY >= "2025-26" Then
                    If base_excemption_limit > 0 Then
                        If Val(sprLTCG_Sheet1.Cells(4, 4).Value) > 0 Then
                            If base_excemption_limit >= Val(sprLTCG_Sheet1.Cells(4, 4).Value) Then
                                sprLTCG_Sheet1.Cells(4, 6).Value = Val(sprLTCG_Sheet1.Cells(4, 4).Value)
                                base_excemption_limit = base_excemption_limit - Val(sprLTCG_Sheet1.Cells(4, 4).Value)
                            Else
                                sprLTCG_Sheet1.Cells(4, 6).Value = base_excemption_limit
                                base_excemption_limit = 0
                            End If

                        End If
                    End If

                    If base_excemption_limit > 0 Then
                        If Val(sprLTCG_Sheet1.Cells(5, 4).Value) > 0 Then
                            If base_excemption_limit >= Val(sprLTCG_Sheet1.Cells(5, 4).Value) Then
                                sprLTCG_Sheet1.Cells(5, 6).Value = Val(sprLTCG_Sheet1.Cells(5, 4).Value)
                                base_excemption_limit = base_excemption_limit - Val(sprLTCG_Sheet1.Cells(5, 4).Value)
                            Else
                                sprLTCG_Sheet1.Cells(5, 6).Value = base_excemption_limit
                                base_excemption_limit = 0
                            End If
                        End If
                    End If
                End If
                If base_excemption_limit > 0 Then
                    If Val(sprLTCG_Sheet1.Cells(2, 4).Value) > 0 Then
                        If base_excemption_limit >= Val(sprLTCG_Sheet1.Cells(2, 4).Value) Then
                            sprLTCG_Sheet1.Cells(2, 6).Value = Val(sprLTCG_Sheet1.Cells(2, 4).Value)
                            base_excemption_limit = base_excemption_limit - Val(sprLTCG_Sheet1.Cells(2, 4).Value)
                        Else
                            sprLTCG_Sheet1.Cells(2, 6).Value = base_excemption_limit
                            base_excemption_limit = 0
                        End If
                    End If
                End If
                If base_excemption_limit > 0 Then
                    If Val(sprLTCG_Sheet1.Cells(0, 4).Value) > 0 Then
                        If base_excemption_limit >= Val(sprLTCG_Sheet1.Cells(0, 4).Value) Then
                            sprLTCG_Sheet1.Cells(0, 6).Value = Val(sprLTCG_Sheet1.Cells(0, 4).Value)
                            base_excemption_limit = base_excemption_limit - Val(sprLTCG_Sheet1.Cells(0, 4).Value)
                        Else
                            sprLTCG_Sheet1.Cells(0, 6).Value = base_excemption_limit
                            base_excemption_limit = 0
                        End If
                    End If
                End If

                ' The column 7 value of every non-empty LTCG row is added to the slab tax. These
                ' are read after the column 6 offsets above have been written.
                For i = 0 To sprLTCG_Sheet1.NonEmptyRowCount - 1
                    dblNewRegimTax += Val(sprLTCG_Sheet1.Cells(i, 7).Value)
                Next

                ' Income and tax from the other tax detail rows are added in. The rows labelled
                ' "Regular Income" and "STCG Taxable@Normal Rates" are skipped by their text,
                ' because the regular income is already in dblNewRegimeIncome and the slab tax.
                For i = 0 To sprTaxDetails_Sheet1.NonEmptyRowCount - 1
                    If sprTaxDetails_Sheet1.Cells(i, 0).Text = "STCG Taxable@Normal Rates" Or sprTaxDetails_Sheet1.Cells(i, 0).Text = "Regular Income" Then Continue For
                    dblNewRegimeIncome += Val(sprTaxDetails_Sheet1.Cells(i, 4).Value)
                    dblNewRegimTax += Val(sprTaxDetails_Sheet1.Cells(i, 7).Value)
                Next

                ' The rebate step applies only to resident or R-NOR individuals whose strMATAMT is
                ' not "AMT". Other statuses keep the tax built up above.
                If strAssesseeStatus = "Individual" And
            (strResStatus = "Resident" Or strResStatus = "R-NOR") _
            And strMATAMT <> "AMT" Then
                    Dim dbl87ArebateAmt As Double
                    ' Cell (2,2) of the LTCG grid is taken off and then added back in the two
                    ' lines at the end of this block. So the final tax is the pre-rebate tax minus
                    ' dbl87ARebateNew, and the cell matters only to the lowest-band cap, which
                    ' reads dblNewRegimTax.
                    dbl87ArebateAmt = Val(sprLTCG_Sheet1.Cells(2, 2).Value)
                    dblNewRegimTax = dblNewRegimTax - dbl87ArebateAmt

                    'Start Changes for 87A REBATE on LTCG
                    If dbl87ArebateAmt = dblNewRegimTax Then
                        dbl87ARebateNew = 0
                    End If
                    'End Changes for 87A REBATE on LTCG
                    'ADD NOW 87a CALCULATION (30-4-25)
                    If strAY >= "2026-27" Then
                        totaltax = CalcIndTax_NewRegime(dblNewRegimeIncome)
                        If totalIncome <= 1200000 Then
                            dbl87ARebateNew = IIf(totaltax >= 60000, 60000, totaltax)
                        Else
                            dbl87ARebateNew = 0
                        End If

                        ' In the marginal band, the rebate is the tax minus the excess over
                        ' 1,200,000, kept between 0 and 60,000. For example, totalIncome 1,210,000
                        ' and tax 70,000 give 70,000 − 10,000 = 60,000. With income 1,250,000 and
                        ' tax 65,000, the rebate is 15,000.
                        If totaltax > 60000 And totalIncome > 1200000 And totalIncome < 1275000 Then
                            dbl87ARebateNew = totaltax - (totalIncome - 1200000)
                            If dbl87ARebateNew >= 60000 Then
                                dbl87ARebateNew = 60000
                            End If
                            If dbl87ARebateNew < 0 Then
                                dbl87ARebateNew = 0
                            End If
                        End If

                    ElseIf strAY >= "2024-25" Then
                        ' Here totaltax is the slab tax on regular income only. Up to 700,000 the
                        ' rebate is capped at 25,000. Between 700,000 and 727,778 it is the tax
                        ' minus the excess, so totalIncome 720,000 with tax 27,000 gives 7,000.
                        If totalIncome <= 700000 Then
                            dbl87ARebateNew = IIf(totaltax >= 25000, 25000, totaltax)
                        Else
                            dbl87ARebateNew = 0
                        End If

                        If totaltax > 25000 And totalIncome > 700000 And totalIncome <= 727778 Then
                            dbl87ARebateNew = totaltax - (totalIncome - 700000)
                            If dbl87ARebateNew >= 25000 Then
                                dbl87ARebateNew = 25000
                            End If
                            If dbl87ARebateNew < 0 Then
                                dbl87ARebateNew = 0
                            End If
                        End If
                    Else
                        ' In the oldest band, the test uses dblNewRegimeIncome including
                        ' special-rate income, and the cap is 12,500.
                        If dblNewRegimeIncome <= 500000 Then
                            dbl87ARebateNew = IIf(dblNewRegimTax >= 12500, 12500, dblNewRegimTax)
                        Else
                            dbl87ARebateNew = 0
                        End If
                    End If
                    ' dblTaxOldNew and dblNewRegimTax both end as the tax after the rebate.
                    dblTaxOldNew = dblNewRegimTax - dbl87ARebateNew + dbl87ArebateAmt
                    dblNewRegimTax = dblNewRegimTax - dbl87ARebateNew + dbl87ArebateAmt
                End If
                dbl87ARebateNew = CDbl(dbl87ARebateNew)

                Dim newRegimeToolTipString As String
                ' The custom format "##,###" shows a zero amount as an empty string, so a tooltip
                ' line can end with no figure at all.
                newRegimeToolTipString = "New Regime Taxable Income Rs. " + dblNewRegimeIncome.ToString("##,###") + vbCrLf
                newRegimeToolTipString = newRegimeToolTipString + " Tax Rs.                      " + dblNewRegimTax.ToString("##,###") + vbCrLf
                ' The surcharge comes from the income and pre-cess tax. Cess is 4% of tax plus
                ' surcharge, rounded with Math.Round's default round-half-to-even. For example,
                ' tax 100,000 with no surcharge gives cess 4,000 and a total of 104,000.
                dblNewRegimeSurcharge = NewTaxRegimeSurchargeifOldRegimeOpted(dblNewRegimeIncome, dblNewRegimTax)
                newRegimeToolTipString = newRegimeToolTipString + " Surcharge Rs.          " + dblNewRegimeSurcharge.ToString("##,###") + vbCrLf
                newRegimeToolTipString = newRegimeToolTipString + " Education Cess Rs. " + Math.Round(((dblNewRegimTax + dblNewRegimeSurcharge) * 0.04)).ToString("##,###") + vbCrLf

                dblNewRegimTax = dblNewRegimTax + dblNewRegimeSurcharge + Math.Round(((dblNewRegimTax + dblNewRegimeSurcharge) * 0.04))
                newRegimeToolTipString = newRegimeToolTipString + " Total Tax Rs.             " + dblNewRegimTax.ToString("##,###")

                ' A new ToolTip is created and attached to picNewRegime on each load, and the
                ' picture is made visible so the comparison can be seen.
                Dim newRegimeToolTip As New ToolTip
                newRegimeToolTip.ShowAlways = True
                newRegimeToolTip.IsBalloon = True
                newRegimeToolTip.ShowAlways = True
                newRegimeToolTip.SetToolTip(picNewRegime, newRegimeToolTipString)
                picNewRegime.Visible = True
            Else
                StrSql = "select count(*) from NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                Dim CountNewTaxRegime As Double = 0
                CountNewTaxRegime = Val(GetSqlvalue(StrSql).ToString)

                If CountNewTaxRegime > 1 Then
                    StrSql = "DELETE A FROM NewTaxRegimeInc A JOIN NewTaxRegimeInc B ON A.AssesseeNo = B.AssesseeNo  AND A.AY = B.AY AND A.RowId > B.RowId WHERE A.AssesseeNo =" & intAssesseeNo.ToString & " and A.AY='" & strAY.ToString & "'"
                    RunSql(StrSql)
                End If

                StrSql = "Select Sum(SalaryIncAftSetoff+HPIncAftSetoff+BPIncAftSetoff+OSIncAftSetoff+SpeculationAftSetOff+SpecifiedAftSetoff+STCGAppAfterSetoff-ChaptVIADed) as Income from  NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dblNewRegimeIncome = Val(GetSqlvalue(StrSql).ToString)
                If Val(txtRaceHorsesProfit.Text) <> 0 Then
                    dblNewRegimeIncome = Val(GetSqlvalue(StrSql).ToString) + Val(txtRaceHorsesProfit.Text)
                End If
                ' The summed income is adjusted by salary. In later years, 25,000 is added when
                ' salary is over 75,000. In the years up to the older cut-off, 50,000 is
                ' subtracted when salary is over 50,000.
                If strAY >= "2025-26" Then
                    If (Val(txtSalIncome.Text) > 75000) Then
                        dblNewRegimeIncome += 25000
                    End If
                End If
                If strAY <= "2023-24" Then
                    If (Val(txtSalIncome.Text) > 50000) Then
                        dblNewRegimeIncome = dblNewRegimeIncome - 50000
                    End If
                End If

                ' When house-property income is zero or negative, CapitalBorrowedNewRegime and
                ' Interest are summed over every HPStandard row, and at most 200,000 of that is
                ' deducted. For example, 150,000 + 120,000 = 270,000 is deducted as 200,000.
                Dim dblHPIncC As Double = 0
                StrSql = "select * from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'  order by SrNo"
                dblHPIncC = 0
                Dim dtHPstandard As New DataTable
                dtHPstandard = GetTable(StrSql)
                If dtHPstandard.Rows.Count > 0 Then
                    If Val(txtHPIncome.Text) <= 0 Then
                        For i = 0 To dtHPstandard.Rows.Count - 1
                            dblHPIncC = dblHPIncC + Val(dtHPstandard.Rows(i)("CapitalBorrowedNewRegime").ToString) + Val(dtHPstandard.Rows(i)("Interest").ToString)
                        Next
                    End If
                End If

                ' ProfTaxNewRegime and EntAllowNewRegime are summed over every SalaryForm16 row
                ' and then subtracted from the income.
                Dim proftaxDat As Double
                Dim EntAllNewR As Double
                StrSql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by SrNo"
                Dim DtSalaryVA As New DataTable
                DtSalaryVA = GetTable(StrSql)
                If DtSalaryVA.Rows.Count > 0 Then
                    For i = 0 To DtSalaryVA.Rows.Count - 1
                        proftaxDat += Val(DtSalaryVA.Rows(i)("ProfTaxNewRegime").ToString)
                        EntAllNewR += Val(DtSalaryVA.Rows(i)("EntAllowNewRegime").ToString)
                    Next
                End If
                dblNewRegimeIncome = dblNewRegimeIncome - IIf(dblHPIncC > 200000, 200000, dblHPIncC) - proftaxDat - EntAllNewR
                sprTaxDetails_Sheet1.Cells(4, 4).Value = RoundNumberToNearest10(dblNewRegimeIncome)

                ' blnNewTaxRegime is False only for the CalcIndividualTax calls and is set back to
                ' True straight after. strTaxRes(0) needs at least one dtTaxSlabAndRate row for
                ' strAY, or an index exception is thrown.
                blnNewTaxRegime = False
                Dim strTaxRes() As DataRow
                strTaxRes = dtTaxSlabAndRate.Select("AY='" + strAY + "'")
                ' The same agricultural-income method as above is used here, with a fixed base of
                ' 250,000 and the assessee's residential status, category and gender passed on to
                ' CalcIndividualTax.
                If dblAgri > 5000 Then
                    dblNewRegimTax = CalcIndividualTax(strAY, strResStatus, dblNewRegimeIncome + IIf(dblAgri > 5000, dblAgri, 0), strTaxRes(0), CategoryCode, strGender) _
                        - CalcIndividualTax(strAY, strResStatus, 250000 + IIf(dblAgri > 5000, dblAgri, 0), strTaxRes(0), CategoryCode, strGender)
                Else
                    dblNewRegimTax = CalcIndividualTax(strAY, strResStatus, dblNewRegimeIncome, strTaxRes(0), CategoryCode, strGender)
                End If
                blnNewTaxRegime = True

                dblNewRegimeIncome += Val(txtLTCG.Text)
                If Val(txtSTCG111A.Text) > 0 Then
                    If Val(sprTaxDetails_Sheet1.Cells(8, 1).Value) > 0 Then
                        sprTaxDetails_Sheet1.Cells(1, 4).Value = RoundNumberToNearest10(Val(txtSTCG111A.Text) - Val(sprTaxDetails_Sheet1.Cells(8, 1).Value))
                    Else
                        sprTaxDetails_Sheet1.Cells(1, 4).Value = dblSTCGIncomeAftSetoff111A
                    End If
                    If Val(sprTaxDetails_Sheet1.Cells(1, 1).Value) > 0 Then
                        sprTaxDetails_Sheet1.Cells(8, 4).Value = RoundNumberToNearest10(Val(txtSTCG111A.Text) - Val(sprTaxDetails_Sheet1.Cells(1, 1).Value))
                    Else
                        sprTaxDetails_Sheet1.Cells(8, 4).Value = dblSTCG20IncomeAftSetoff111A
                    End If
                End If
                If Val(txtSTCG30.Text) > 0 Then
                    sprTaxDetails_Sheet1.Cells(2, 4).Value = RoundNumberToNearest10(Val(txtSTCG30.Text))
                End If

                sprLTCG_Sheet1.Cells(0, 4).Value = dblLTCG10AfterSetoff - Val(dblLTCG112AInc)
                If CDbl(sprLTCG_Sheet1.Cells(0, 4).Value) < 0 Then
                    sprLTCG_Sheet1.Cells(0, 4).Value = 0
                End If
                sprLTCG_Sheet1.Cells(1, 4).Value = dblLTCG20AfterSetoff
                If strAY >= "2025-26" Then
                    If dblLTCG112A125AftSetoff > dblLTCG112A10AftSetoff Then
                        sprLTCG_Sheet1.Cells(4, 4).Value = IIf(Val(dblLTCG112AInc) - 125000 > 0, Val(dblLTCG112AInc) - 125000, 0)
                        If dblLTCG112A10AftSetoff > 0 Then
                            sprLTCG_Sheet1.Cells(4, 4).Value = sprLTCG_Sheet1.Cells(4, 4).Value - dblLTCG112A10AftSetoff
                            If sprLTCG_Sheet1.Cells(4, 4).Value < 0 Then
                                sprLTCG_Sheet1.Cells(4, 4).Value = 0
                            End If
                            sprLTCG_Sheet1.Cells(2, 4).Value = dblLTCG112A10AftSetoff
                        End If
                    Else
                        sprLTCG_Sheet1.Cells(2, 4).Value = IIf(Val(dblLTCG112AInc) - 125000 > 0, Val(dblLTCG112AInc) - 125000, 0)
                        If dblLTCG112A125AftSetoff > 0 Then
                            sprLTCG_Sheet1.Cells(2, 4).Value = sprLTCG_Sheet1.Cells(2, 4).Value - dblLTCG112A125AftSetoff
                            If sprLTCG_Sheet1.Cells(2, 4).Value < 0 Then
                                sprLTCG_Sheet1.Cells(2, 4).Value = 0
                            End If
                            sprLTCG_Sheet1.Cells(4, 4).Value = dblLTCG112A125AftSetoff
                        End If
                    End If
                    sprLTCG_Sheet1.Cells(5, 4).Value = dblLTCGNormal125AftSetoff
                Else
                    sprLTCG_Sheet1.Cells(2, 4).Value = IIf(Val(dblLTCG112AInc) - 100000 > 0, Val(dblLTCG112AInc) - 100000, 0)
                End If

                Dim slab1Income As Long
                slab1Income = 0
                ' The first slab limit is taken from the labSeniorCitizen text: 300,000 or 500,000
                ' for the two senior labels, and the slab table's Slab1Income for everyone else.
                ' This limit plays the part of the fixed limit used in the other branch.
                If labSeniorCitizen = "Senior Citizen" Then
                    slab1Income = 300000
                ElseIf labSeniorCitizen = "V.Senior Citizen" Then
                    slab1Income = 500000
                Else
                    strTaxRes = dtTaxSlabAndRate.Select("AY='" + strAY + "'")
                    slab1Income = Val(strTaxRes(0)("Slab1Income").ToString)
                End If

                Dim base_excemption_limit As Long
                base_excemption_limit = 0
                ' The allocation order is the same as in the other branch. The one difference is
                ' that row 8 has no fallback to the stored 111A figure when its column 4 is empty.
                If slab1Income > sprTaxDetails_Sheet1.Cells(4, 4).Value Then
                    base_excemption_limit = (slab1Income - sprTaxDetails_Sheet1.Cells(4, 4).Value)
                    sprTaxDetails_Sheet1.Cells(4, 6).Value = base_excemption_limit
                Else
                    sprTaxDetails_Sheet1.Cells(4, 6).Value = sprTaxDetails_Sheet1.Cells(4, 4).Value
                End If

                If base_excemption_limit > 0 Then
                    If Val(sprTaxDetails_Sheet1.Cells(2, 4).Value) > 0 Then
                        If base_excemption_limit >= Val(sprTaxDetails_Sheet1.Cells(2, 4).Value) Then
                            sprTaxDetails_Sheet1.Cells(2, 6).Value = Val(sprTaxDetails_Sheet1.Cells(2, 4).Value)
                            base_excemption_limit = base_excemption_limit - Val(sprTaxDetails_Sheet1.Cells(2, 4).Value)
                        Else
                            sprTaxDetails_Sheet1.Cells(2, 6).Value = base_excemption_limit
                            base_excemption_limit = 0
                        End If
                    End If
                End If
                If base_excemption_limit > 0 Then
                    If Val(sprLTCG_Sheet1.Cells(1, 4).Value) > 0 Then
                        If base_excemption_limit >= Val(sprLTCG_Sheet1.Cells(1, 4).Value) Then
                            sprLTCG_Sheet1.Cells(1, 6).Value = Val(sprLTCG_Sheet1.Cells(1, 4).Value)
                            base_excemption_limit = base_excemption_limit - Val(sprLTCG_Sheet1.Cells(1, 4).Value)
                        Else
                            sprLTCG_Sheet1.Cells(1, 6).Value = base_excemption_limit
                            base_excemption_limit = 0
                        End If
                    End If
                End If

                If strAY >= "2025-26" Then
                    If base_excemption_limit > 0 Then
                        If Val(sprTaxDetails_Sheet1.Cells(8, 4).Value) > 0 Then
                            If base_excemption_limit >= Val(sprTaxDetails_Sheet1.Cells(8, 4).Value) Then
                                sprTaxDetails_Sheet1.Cells(8, 6).Value = Val(sprTaxDetails_Sheet1.Cells(8, 4).Value)
                                base_excemption_limit = base_excemption_limit - Val(sprTaxDetails_Sheet1.Cells(8, 4).Value)
                            Else
                                sprTaxDetails_Sheet1.Cells(8, 6).Value = base_excemption_limit
                                base_excemption_limit = 0
                            End If
                        End If
                    End If

                End If
                If base_excemption_limit > 0 Then
                    If Val(sprTaxDetails_Sheet1.Cells(1, 4).Value) > 0 Then
                        If base_excemption_limit >= Val(sprTaxDetails_Sheet1.Cells(1, 4).Value) Then
                            sprTaxDetails_Sheet1.Cells(1, 6).Value = Val(sprTaxDetails_Sheet1.Cells(1, 4).Value)
                            base_excemption_limit = base_excemption_limit - Val(sprTaxDetails_Sheet1.Cells(1, 4).Value)
                        Else
                            sprTaxDetails_Sheet1.Cells(1, 6).Value = base_excemption_limit
                            base_excemption_limit = 0
                        End If
                    End If
                End If

                If strAY >= "2025-26" Then
                    If base_excemption_limit > 0 Then
                        If Val(sprLTCG_Sheet1.Cells(4, 4).Value) > 0 Then
                            If base_excemption_limit >= Val(sprLTCG_Sheet1.Cells(4, 4).Value) Then
                                sprLTCG_Sheet1.Cells(4, 6).Value = Val(sprLTCG_Sheet1.Cells(4, 4).Value)
                                base_excemption_limit = base_excemption_limit - Val(sprLTCG_Sheet1.Cells(4, 4).Value)
                            Else
                                sprLTCG_Sheet1.Cells(4, 6).Value = base_excemption_limit
                                base_excemption_limit = 0
                            End If
                        End If
                    End If
                    If base_excemption_limit > 0 Then
                        If Val(sprLTCG_Sheet1.Cells(5, 4).Value) > 0 Then
                            If base_excemption_limit >= Val(sprLTCG_Sheet1.Cells(5, 4).Value) Then
                                sprLTCG_Sheet1.Cells(5, 6).Value = Val(sprLTCG_Sheet1.Cells(5, 4).Value)
                                base_excemption_limit = base_excemption_limit - Val(sprLTCG_Sheet1.Cells(5, 4).Value)
                            Else
                                sprLTCG_Sheet1.Cells(5, 6).Value = base_excemption_limit
                                base_excemption_limit = 0
                            End If
                        End If
                    End If
                End If
                If base_excemption_limit > 0 Then
                    If Val(sprLTCG_Sheet1.Cells(2, 4).Value) > 0 Then
                        If base_excemption_limit >= Val(sprLTCG_Sheet1.Cells(2, 4).Value) Then
                            sprLTCG_Sheet1.Cells(2, 6).Value = Val(sprLTCG_Sheet1.Cells(2, 4).Value)
                            base_excemption_limit = base_excemption_limit - Val(sprLTCG_Sheet1.Cells(2, 4).Value)
                        Else
                            sprLTCG_Sheet1.Cells(2, 6).Value = base_excemption_limit
                            base_excemption_limit = 0
                        End If
                    End If
                End If
                If base_excemption_limit > 0 Then
                    If Val(sprLTCG_Sheet1.Cells(0, 4).Value) > 0 Then
                        If base_excemption_limit >= Val(sprLTCG_Sheet1.Cells(0, 4).Value) Then
                            sprLTCG_Sheet1.Cells(0, 6).Value = Val(sprLTCG_Sheet1.Cells(0, 4).Value)
                            base_excemption_limit = base_excemption_limit - Val(sprLTCG_Sheet1.Cells(0, 4).Value)
                        Else
                            sprLTCG_Sheet1.Cells(0, 6).Value = base_excemption_limit
                            base_excemption_limit = 0
                        End If
                    End If
                End If
                ' Column 7 LTCG tax and the non-regular tax detail rows are added in the same way
                ' as in the other branch.
                For i = 0 To sprLTCG_Sheet1.NonEmptyRowCount - 1
                    dblNewRegimTax += Val(sprLTCG_Sheet1.Cells(i, 7).Value)
                Next

                For i = 0 To sprTaxDetails_Sheet1.NonEmptyRowCount - 1
                    If sprTaxDetails_Sheet1.Cells(i, 0).Text = "STCG Taxable@Normal Rates" Or sprTaxDetails_Sheet1.Cells(i, 0).Text = "Regular Income" Then Continue For
                    dblNewRegimeIncome += Val(sprTaxDetails_Sheet1.Cells(i, 4).Value)
                    dblNewRegimTax += Val(sprTaxDetails_Sheet1.Cells(i, 7).Value)
                Next


                ' Whatever the year, the old-regime rebate uses only the 500,000 income test and
                ' the 12,500 cap on the tax after the cell (2,2) amount is removed.
                If strAssesseeStatus = "Individual" And
            (strResStatus = "Resident" Or strResStatus = "R-NOR") _
            And strMATAMT <> "AMT" Then
                    Dim dbl87ArebateAmt As Double
                    dbl87ArebateAmt = Val(sprLTCG_Sheet1.Cells(2, 2).Value)

                    dblNewRegimTax = dblNewRegimTax - dbl87ArebateAmt

                    'Start Changes for 87A REBATE on LTCG
                    If dbl87ArebateAmt = dblNewRegimTax Then
                        dbl87ARebateNew = 0
                    End If
                    'End Changes for 87A REBATE on LTCG

                    If dblNewRegimeIncome <= 500000 Then
                        dbl87ARebateNew = IIf(dblNewRegimTax >= 12500, 12500, dblNewRegimTax)
                    Else
                        dbl87ARebateNew = 0
                    End If
                    dblTaxOldNew = dblNewRegimTax - dbl87ARebateNew + dbl87ArebateAmt
                    dblNewRegimTax = dblNewRegimTax - dbl87ARebateNew + dbl87ArebateAmt
                End If
                dbl87ARebateNew = CDbl(dbl87ARebateNew)

                Dim newRegimeToolTipString As String
                ' The wording says "Old Regime", but the same dblNewRegime fields and picNewRegime
                ' hold the result, so later readers of those fields get the old-regime figure in
                ' this case.
                newRegimeToolTipString = "Old Regime Taxable Income Rs. " + dblNewRegimeIncome.ToString("##,###") + vbCrLf
                newRegimeToolTipString = newRegimeToolTipString + " Tax Rs.                      " + dblNewRegimTax.ToString("##,###") + vbCrLf
                dblNewRegimeSurcharge = NewTaxRegimeSurchargeifOldRegimeOpted(dblNewRegimeIncome, dblNewRegimTax)
                newRegimeToolTipString = newRegimeToolTipString + " Surcharge Rs.          " + dblNewRegimeSurcharge.ToString("##,###") + vbCrLf
                newRegimeToolTipString = newRegimeToolTipString + " Education Cess Rs. " + Math.Round(((dblNewRegimTax + dblNewRegimeSurcharge) * 0.04)).ToString("##,###") + vbCrLf

                dblNewRegimTax = dblNewRegimTax + dblNewRegimeSurcharge + Math.Round(((dblNewRegimTax + dblNewRegimeSurcharge) * 0.04))
                newRegimeToolTipString = newRegimeToolTipString + " Total Tax Rs.             " + dblNewRegimTax.ToString("##,###")

                Dim newRegimeToolTip As New ToolTip
                newRegimeToolTip.ShowAlways = True
                newRegimeToolTip.IsBalloon = True
                newRegimeToolTip.ShowAlways = True
                newRegimeToolTip.SetToolTip(picNewRegime, newRegimeToolTipString)
                picNewRegime.Visible = True
            End If
        End If
        ' For AOP or BOI, the notice is shown only when an AOPBOIConfig row exists, the MMR box is
        ' unticked and AOPSharesDetermined is false.
        If strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
            StrSql = "Select * from AOPBOIConfig where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY + "'"
            Dim dtAOPBOIConfig As DataTable
            dtAOPBOIConfig = GetTable(StrSql)
            If dtAOPBOIConfig.Rows.Count > 0 Then
                If chkAOPMaxMarginalRate.Checked = False And dtAOPBOIConfig.Rows(0)("AOPSharesDetermined").ToString = False Then
                    ShowMessage("Dear user, In case of AOP/BOI if 'share of the member determined' is not selected in 'AOP/BOI' button then Tax is calculated @ MMR rate,for Calculate Surchagre Please go to the Software Homepage and select [✔] MMR Rate(If Applicable)")
                End If
            End If
        End If

        ' Validation messages follow the same DoNotShowExportMsg switch as the other pop-ups.
        If DoNotShowExportMsg = "True" Then
        Else
            ShowValidationerrorMsg()
        End If
        ' In the newer years, 112A income from 0 to 125,000 with LTCG112AOnly set to "Yes" sets
        ' the return to ITR-4 when the BP head flag is "1", and to ITR-1 otherwise. This runs
        ' after ITRApplicability, so it replaces that choice and explains why in a tooltip.
        If strAY >= "2025-26" Then
            StrSql = "Select LTCG112AOnly From CGOther Where  AssesseeNo = '" + intAssesseeNo.ToString + "' and AY = '" + strAY + "'"
            Dim LTCG112AOnly = GetSqlvalue(StrSql)
            If dblLTCG112AInc >= 0 And dblLTCG112AInc <= 125000 Then
                If LTCG112AOnly = "Yes" Then
                    If dtIncomeHead.Rows(0)("BP").ToString = "1" Then
                        cboReturn.Text = "ITR-4"
                    Else
                        cboReturn.Text = "ITR-1"
                    End If
                    ToolTip1.SetToolTip(cboReturn, "In Capital gain selected option-To Show Long Term capital gains u/s 112A not chargeable to Income-tax)")

                End If
            End If
        End If

    End Sub


#End Region

End Class
