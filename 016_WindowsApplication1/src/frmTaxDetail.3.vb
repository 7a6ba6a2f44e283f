' Loads the tax detail form for one assessee and assessment year, and sets the shared flags that
' the later calculations read: business income, 115BA option, audit status and 92E. Those come
' from BusinessProfessionDetails on SQL Server or MySQL, chosen by blnIsMySql, or from
' frmAdvanceTax when blnAdvTaxCalc is set. It then picks a due date from Master, runs the
' recalculation and interest routines in a fixed order, and fills the return-form choices. For
' Individual/HUF from 2021-22 it adds a balloon tooltip showing tax under the regime not opted.
' Any runtime error goes to ERR1, which logs and reports it and leaves the handler.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    Private Sub frmTaxDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strReturnDate As String
        Dim intRowIndex As Integer
        Dim dr As SqlDataReader
        Dim drMysql As MySqlDataReader

        ' A failure at any step skips every later step, including resetting blnFormLoad, because
        ' Resume EXIT1 leaves the handler.
        On Error GoTo ERR1

        Me.KeyPreview = True

        DefaultSettings()

        ' blnFormLoad stays True until after ShowGrbStatementofIncome, so it covers every
        ' recalculation run during load.
        blnFormLoad = True
        dblLTCG112AInc = 0


        ' In advance-tax mode nothing is read from BusinessProfessionDetails: blnBPIncome comes
        ' from the first row of dtTaxDetails and str115BA from the checkbox on frmAdvanceTax.
        If blnAdvTaxCalc = True Then
            If Val(dtTaxDetails.Rows(0)("BussIncome").ToString) <> 0 Then
                blnBPIncome = True
            End If

            If frmAdvanceTax.chkTax25Per.Checked = True Then
                str115BA = "115BA"
            End If
        Else
            ' Any returned row sets blnBPIncome, whatever its contents.
            StrSql = "Select BookOfAccount,Opting115BA,TotalTurnOver,AuditSection from BusinessProfessionDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            If blnIsMySql = False Then
                dr = GetReader(StrSql)
                If dr.HasRows = True Then

                    blnBPIncome = True
                    ' str115BA and blnTurnOver take each row's values in turn, but the first row
                    ' whose BookOfAccount is "Audited" ends the loop. So with rows "Audited" then
                    ' another value, blnAuditedReturn stays True.
                    While dr.Read
                        str115BA = dr.Item("Opting115BA").ToString
                        ' TotalTurnOver is compared as the text "True", so any other text,
                        ' including an empty value, gives False.
                        blnTurnOver = If(dr.Item("TotalTurnOver").ToString = "True", True, False)
                        If dr.Item("BookOfAccount").ToString = "Audited" Then
                            blnAuditedReturn = True

                            If dr.Item("AuditSection").ToString = "92E" Then
                                bln92E = True
                            End If
                            dr.Close()
                            Exit While
                        Else
                            blnAuditedReturn = False
                        End If


                    End While

                End If
                dr.Close()
            Else
                ' This MySQL branch reads the same query but never looks at AuditSection, so
                ' bln92E is set only on the SQL Server path.
                drMysql = GetReaderMysql(StrSql)
                If drMysql.HasRows = True Then

                    blnBPIncome = True
                    While drMysql.Read
                        str115BA = drMysql.Item("Opting115BA").ToString
                        blnTurnOver = If(drMysql.Item("TotalTurnOver").ToString = "True", True, False)
                        If drMysql.Item("BookOfAccount").ToString = "Audited" Then
                            blnAuditedReturn = True
                            drMysql.Close()
                            Exit While
                        Else
                            blnAuditedReturn = False
                        End If
                    End While

                End If
                drMysql.Close()
            End If
        End If

        ' AY values are compared as strings, which orders correctly for the "YYYY-YY" form, e.g.
        ' "2021-22" >= "2020-21". The flag is only ever set here, never cleared.
        If strAY >= "2020-21" And (str115BA = "115BAA" Or str115BA = "115BAB") Then
            bnlMATCreditNotAllowable = True
        End If

        ' Both queries run before LoadData, so dtIncomeAfterSetoff and dblGrossTotalIncome are
        ' filled when it runs. Val turns the summed value into a number, reading 0 when the text
        ' doesn't start with digits.
        StrSql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtIncomeAfterSetoff = GetTable(StrSql)

        StrSql = "select sum(CurrYearIncome) from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dblGrossTotalIncome = Val(GetSqlvalue(StrSql, Nothing))

        LoadData()


        ' In advance-tax mode TDS and deduction are copied from frmAdvanceTax's text boxes.
        ' Otherwise TDS is the sum of AmountClaimed in TDSDetails.
        If blnAdvTaxCalc = True Then
            txtTDS.Text = Val(frmAdvanceTax.txtTDS.Text)

            dblDeduction = Val(frmAdvanceTax.txtDedcution.Text)
            txtDedcution.Text = dblDeduction
        Else
            StrSql = "select sum(AmountClaimed) from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            txtTDS.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)
        End If

        ' For these statuses, when not already audited, the return counts as audited if any
        ' OtherAuditDetail row exists. Failing that, it counts as audited if the stored AuditDate
        ' is a valid date.
        If (strAssesseeStatus.EndsWith("AOP(Trust)") Or strAssesseeStatus.EndsWith("Trust/Institution Regd u/s 12A") Or strAssesseeStatus.EndsWith("AOP") Or strAssesseeStatus.EndsWith("Co-operative Society")) And blnAuditedReturn = False Then
            StrSql = "Select Count(*) from OtherAuditDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            If Val(GetSqlvalue(StrSql, Nothing).ToString) > 0 Then
                blnAuditedReturn = True
            End If

            If blnAuditedReturn = False Then
                StrSql = "Select AuditDate from OtherAuditReportDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                If IsDate(GetSqlvalue(StrSql, Nothing).ToString) Then
                    blnAuditedReturn = True
                End If
            End If
        End If


        ' The due-date column is col4 for 92E returns, col3 for audited returns or statuses ending
        ' in "Company", and col2 otherwise. UCase only turns the EndsWith Boolean into
        ' "TRUE"/"FALSE" text, which converts back to the same Boolean, so the match stays
        ' case-sensitive.
        If dtAssessee.Rows(0)("ReturnFile92E").ToString = "True" Or bln92E = True Then

            StrSql = "select col4 from Master where Description='DueDate' and col1='" & strAY & "'"
        Else
            If blnAuditedReturn = True Or UCase(strAssesseeStatus.EndsWith("Company")) Then
                StrSql = "select col3 from Master where Description='DueDate' and col1='" & strAY & "'"
            Else
                StrSql = "select col2 from Master where Description='DueDate' and col1='" & strAY & "'"
            End If
        End If

        strReturnDate = GetSqlvalue(StrSql, Nothing).ToString

        ' When PAState is KERALA, compared in upper case, one particular stored value is replaced
        ' by a fixed one. A value that is not a date leaves the empty mask pattern.
        If IsDate(strReturnDate) Then
            If UCase(dtAssessee.Rows(0)("PAState").ToString) = "KERALA" And strReturnDate = "31/08/2018" Then
                mskDueDate.Text = "15/09/2018"
            Else
                mskDueDate.Text = strReturnDate
            End If

        Else
            mskDueDate.Text = "  /  /"
        End If

        ' An empty return-date mask defaults to the current date before interest is calculated
        ' from it.
        If mskReturnDate.Text = "  /  /" Then
            mskReturnDate.Text = Date.Now
        End If

        ' Tax is recalculated before any interest routine reads txtTaxAftTDS. 234C and 234B run
        ' only when that amount exceeds 10000 and the assessee is not a resident senior citizen
        ' without business income. For example, 12000 for such an assessee skips both.
        ReCalculateTaxDetails()

        CalculateInterest234A()

        If Val(txtTaxAftTDS.Text) > 10000 Then
            If strResStatus = "Resident" And blnSeniorCitizen = True And blnBPIncome = False Then
            Else
                CalculateInterest234C()
                CalculateInterest234B()
            End If
        End If

        CalculateInterest234F()

        CalExemptIncome()

        ' Years before 2017-18 list nine forms, adding ITR-2A and ITR-4S. Later years list seven.
        If strAY < "2017-18" Then
            cboReturn.Items.AddRange(New Object() {"ITR-1", "ITR-2", "ITR-2A", "ITR-3", "ITR-4", "ITR-4S", "ITR-5", "ITR-6", "ITR-7"})
        Else
            cboReturn.Items.AddRange(New Object() {"ITR-1", "ITR-2", "ITR-3", "ITR-4", "ITR-5", "ITR-6", "ITR-7"})
        End If
        ' btnITRU is enabled for 2020-21 through 2022-23 and disabled from 2023-24 on.
        If strAY >= "2020-21" Then
            btnITRU.Enabled = True
        End If
        If strAY >= "2023-24" Then
            btnITRU.Enabled = False
        End If

        ITRApplicability()


        ShowGrbStatementofIncome()

        blnFormLoad = False

        ' Advance-tax mode returns here, so notes, the return-date check, the title and the regime
        ' tooltip are never set in that mode.
        If blnAdvTaxCalc = True Then

            blnTaxDetailsItemChanged = True
            Exit Sub
        Else
            StrSql = "Select Notes from Remarks where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            txtNotes.Text = GetSqlvalue(StrSql, Nothing)

            blnTaxDetailsItemChanged = True
            intRowIndex = -1
            For intCtr As Int16 = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
                If strAY = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 0).Text Then
                    intRowIndex = 0
                    Exit For
                End If
            Next
            If intRowIndex <> Nothing And Val(txtTaxAftTDS.Text) > 0 Then
                ' DateDiff counts month boundaries crossed between the return date and today, with
                ' the time part dropped by formatting. A return date in one month and today two
                ' months later gives 2, which shows the message.
                intRowIndex = CInt(DateDiff(DateInterval.Month, CDate(mskReturnDate.Text), CDate(Date.Now.ToString("dd/MM/yyyy"))))
                If intRowIndex >= 1 Then
                    ShowErrorMessage("Please update your Return Filed on Date from 234A Details for correct interest calculation. If Return is already filed then update Return Filing status in Assessee Index.")
                End If
            End If

        End If

        ' The title is built from the AY, name, status and labSeniorCitizen, then the audited and
        ' regime notes are appended.
        Me.Text = "TaxPro IT - Tax Details" & " - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen

        If blnAuditedReturn = True Then
            Me.Text &= " (Audited Return)"
        End If

        ' Only the regime not opted is computed here, for display in the tooltip on picNewRegime.
        If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
            If blnNewTaxRegime = True Then
                Me.Text &= "(Opted New Tax Regime)"
            End If

            If blnNewTaxRegime = False Then

                StrSql = "Select Sum(SalaryIncAftSetoff+HPIncAftSetoff+BPIncAftSetoff+OSIncAftSetoff+SpeculationAftSetOff+SpecifiedAftSetoff+STCGAppAfterSetoff-ChaptVIADed) as Income from  NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dblNewRegimeIncome = Val(GetSqlvalue(StrSql, Nothing).ToString)

                ' With agricultural income above 5000, tax is the difference between tax on income
                ' plus agricultural income and tax on 250000 plus agricultural income. For income
                ' 600000 and agricultural 100000 that is tax on 700000 minus tax on 350000. Inside
                ' this branch each IIf always yields dblAgri.
                If dblAgri > 5000 Then
                    dblNewRegimTax = Module1.CalcIndTax_NewRegime(dblNewRegimeIncome + IIf(dblAgri > 5000, dblAgri, 0)) - Module1.CalcIndTax_NewRegime(250000 + IIf(dblAgri > 5000, dblAgri, 0))
                Else
                    dblNewRegimTax = Module1.CalcIndTax_NewRegime(dblNewRegimeIncome)
                End If

                ' LTCG is added from txtLTCG for income and from column 2 of the first three LTCG
                ' rows for tax. Every special-rate row of sprTaxDetails is then added except the
                ' two labels skipped.
                dblNewRegimeIncome += Val(txtLTCG.Text)
                dblNewRegimTax = Math.Round(dblNewRegimTax + Val(sprLTCG_Sheet1.Cells(0, 2).Value) + Val(sprLTCG_Sheet1.Cells(1, 2).Value) + Val(sprLTCG_Sheet1.Cells(2, 2).Value))

                For intcnt As Int16 = 0 To sprTaxDetails_Sheet1.NonEmptyRowCount - 1
                    If sprTaxDetails_Sheet1.Cells(intcnt, 0).Text = "STCG Taxable@Normal Rates" Or sprTaxDetails_Sheet1.Cells(intcnt, 0).Text = "Regular Income" Then Continue For

                    dblNewRegimeIncome += Val(sprTaxDetails_Sheet1.Cells(intcnt, 1).Value)
                    dblNewRegimTax += Val(sprTaxDetails_Sheet1.Cells(intcnt, 2).Value)
                Next

                Dim strToolTip = "New Regime Taxable Income Rs. " & dblNewRegimeIncome.ToString("##,###") & vbNewLine

                strToolTip &= " Tax Rs.                      " & dblNewRegimTax.ToString("##,###") & vbNewLine

                ' Cess is 4% of tax plus surcharge, rounded. Tax 50000 with no surcharge gives
                ' cess 2000 and a total of 52000.
                Dim dblNewTaxSurcharge As Double = NewTaxRegimeSurchargeifOldRegimeOpted(dblNewRegimeIncome, dblNewRegimTax)

                strToolTip &= " Surcharge Rs.          " & dblNewTaxSurcharge.ToString("##,###") & vbNewLine

                strToolTip &= " Education Cess Rs. " & Math.Round(((dblNewRegimTax + dblNewTaxSurcharge) * 0.04)).ToString("##,###") & vbNewLine
                dblNewRegimTax = dblNewRegimTax + dblNewTaxSurcharge + Math.Round(((dblNewRegimTax + dblNewTaxSurcharge) * 0.04))

                strToolTip &= " Total Tax Rs.             " & dblNewRegimTax.ToString("##,###")

                Dim tooltip1 As New ToolTip()

                tooltip1.ShowAlways = True
                tooltip1.IsBalloon = True
                tooltip1.ShowAlways = True
                tooltip1.SetToolTip(picNewRegime, strToolTip)
                picNewRegime.Visible = True


            Else
                ' blnNewTaxRegime is False only while CalcIndividualTax runs and is set back to
                ' True afterwards. drIT(0) needs a dtTaxSlabAndRate row for strAY; with none, the
                ' handler jumps to ERR1.
                StrSql = "Select Sum(SalaryIncAftSetoff+HPIncAftSetoff+BPIncAftSetoff+OSIncAftSetoff+SpeculationAftSetOff+SpecifiedAftSetoff+STCGAppAfterSetoff-ChaptVIADed) as Income from  NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dblNewRegimeIncome = Val(GetSqlvalue(StrSql, Nothing).ToString)

                blnNewTaxRegime = False

                Dim drIT() As Data.DataRow

                drIT = dtTaxSlabAndRate.Select("AY='" & strAY & "'")

                If dblAgri > 5000 Then
                    dblNewRegimTax = Module1.CalcIndividualTax(strAY, strResStatus, dblNewRegimeIncome + IIf(dblAgri > 5000, dblAgri, 0), drIT(0), CategoryCode, strGender)
                Else
                    dblNewRegimTax = Module1.CalcIndividualTax(strAY, strResStatus, dblNewRegimeIncome, drIT(0), CategoryCode, strGender)
                End If

                blnNewTaxRegime = True

                ' Unlike the other branch, LTCG income here comes from column 1 of the first three
                ' LTCG rows instead of txtLTCG.
                dblNewRegimeIncome = dblNewRegimeIncome + Val(sprLTCG_Sheet1.Cells(0, 1).Value) + Val(sprLTCG_Sheet1.Cells(1, 1).Value) + Val(sprLTCG_Sheet1.Cells(2, 1).Value)
                dblNewRegimTax = dblNewRegimTax + Val(sprLTCG_Sheet1.Cells(0, 2).Value) + Val(sprLTCG_Sheet1.Cells(1, 2).Value) + Val(sprLTCG_Sheet1.Cells(2, 2).Value)

                For intcnt As Int16 = 0 To sprTaxDetails_Sheet1.NonEmptyRowCount - 1
                    If sprTaxDetails_Sheet1.Cells(intcnt, 0).Text = "STCG Taxable@Normal Rates" Or sprTaxDetails_Sheet1.Cells(intcnt, 0).Text = "Regular Income" Then Continue For

                    dblNewRegimeIncome += Val(sprTaxDetails_Sheet1.Cells(intcnt, 1).Value)
                    dblNewRegimTax += Val(sprTaxDetails_Sheet1.Cells(intcnt, 2).Value)
                Next

                Dim strToolTip = "Old Regime Taxable Income Rs. " & dblNewRegimeIncome.ToString("##,###") & vbNewLine

                strToolTip &= " Tax Rs.                      " & dblNewRegimTax.ToString("##,###") & vbNewLine

                Dim dblNewTaxSurcharge As Double = NewTaxRegimeSurchargeifOldRegimeOpted(dblNewRegimeIncome, dblNewRegimTax)

                strToolTip &= " Surcharge Rs.          " & dblNewTaxSurcharge.ToString("##,###") & vbNewLine

                strToolTip &= " Education Cess Rs. " & Math.Round(((dblNewRegimTax + dblNewTaxSurcharge) * 0.04)).ToString("##,###") & vbNewLine
                dblNewRegimTax = dblNewRegimTax + dblNewTaxSurcharge + Math.Round(((dblNewRegimTax + dblNewTaxSurcharge) * 0.04))

                strToolTip &= " Total Tax Rs.             " & dblNewRegimTax.ToString("##,###")

                Dim tooltip1 As New ToolTip()

                tooltip1.ShowAlways = True
                tooltip1.IsBalloon = True
                tooltip1.ShowAlways = True
                tooltip1.SetToolTip(picNewRegime, strToolTip)

                picNewRegime.Visible = True

            End If
        End If

EXIT1:
        Exit Sub

' The error is logged under this form and handler name, reported, and control resumes at EXIT1 to
' leave the handler.
ERR1:
        ClsError.LogError("frmTaxDetail - frmTaxDetail_Load")
        ClsError.ReportErrors()
        Resume EXIT1
    End Sub
End Class
