' Loads one assessee's saved figures for one assessment year from the database into this form's
' text boxes, combo boxes and spread sheets. FillScheduleOS sorts other-income rows and common
' expenses into running totals by source name, writes them to the controls, and then runs the
' sprOSOther change handler on the filled sheet. FillTaxDetails copies tax, surcharge, prepaid tax
' and agricultural income from the first row of dtTaxDetails and may replace the normal-rate tax
' with a single-value query. FillScheduleOS and FillTaxDetails both read dtTaxDetails, so it must
' be assigned before either is called. FillScheduleVC_OA fills the contribution fields and the
' business-activity and accounting-method entries.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtSATaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtAdvTaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtSurcharge As System.Windows.Forms.TextBox
    Friend WithEvents txtNormalRateTax As System.Windows.Forms.TextBox
    Friend WithEvents txtRebate As System.Windows.Forms.TextBox
    Friend WithEvents txtNetAgriculturalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtDividendsIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtRentalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtDeductionSec57RaceHorse As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiptRaceHorse As System.Windows.Forms.TextBox
    Friend WithEvents txtDepreciationSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtExpensesSec57 As System.Windows.Forms.TextBox
    Friend WithEvents txtCorpusFund As System.Windows.Forms.TextBox
    Friend WithEvents txtVoluntaryContriFund As System.Windows.Forms.TextBox
    Friend WithEvents txtAnonymousAggregateInc As System.Windows.Forms.TextBox
    Friend WithEvents txtDonationRcvd As System.Windows.Forms.TextBox
    Friend WithEvents txtFCorpusFund As System.Windows.Forms.TextBox
    Friend WithEvents txtFOtherThanCorpusFund As System.Windows.Forms.TextBox
    Friend WithEvents txtDonationChargable As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalContriFund As System.Windows.Forms.TextBox
    Friend WithEvents txtForeignContriFund As System.Windows.Forms.TextBox
    Friend WithEvents txtEffectOnProfitLoss As System.Windows.Forms.TextBox
    Friend WithEvents cboStockValuation As System.Windows.Forms.ComboBox
    Friend WithEvents cboFinishedGoods As System.Windows.Forms.ComboBox
    Friend WithEvents cboRawMaterial As System.Windows.Forms.ComboBox
    Friend WithEvents txtEffectOnProfit As System.Windows.Forms.TextBox
    Friend WithEvents cboChangeInAccounting As System.Windows.Forms.ComboBox
    Friend WithEvents cboAccountingMethod As System.Windows.Forms.ComboBox
    Friend WithEvents sprOSOther As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOSOther_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtOtherDonation As System.Windows.Forms.TextBox
    Friend WithEvents txtGrantsReceivedFormGovt As System.Windows.Forms.TextBox
    Friend WithEvents txtGrantsReceivedFromCompanie As System.Windows.Forms.TextBox
    Friend WithEvents txtOthCurpusTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtSpecificGrants As System.Windows.Forms.TextBox
    Friend WithEvents txtOSotherinterest As System.Windows.Forms.TextBox
    Friend WithEvents txtOSTaxRefund As System.Windows.Forms.TextBox
    Friend WithEvents txtOSTermDeposit As System.Windows.Forms.TextBox
    Friend WithEvents txtOSbnksaving As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Holds the assessee's tax summary. Only row 0 is read: FillScheduleOS takes ClubbingIncome
    ''' from it and FillTaxDetails takes the tax and payment columns. Both read Rows.Count without a
    ''' null check, so the table must be assigned before either method runs.
    ''' </summary>
    Dim dtTaxDetails As DataTable

    ''' <summary>
    ''' Makes one pass over the assessee's other-income rows, adding each row into one bucket chosen
    ''' by the first matching branch. It then makes a second pass over common expenses, writes the
    ''' totals to the text boxes and up to two spread rows, and finally triggers the spread's change
    ''' handler.
    ''' </summary>
    Private Sub FillScheduleOS()
        Dim dblDividend As Double, dblDepItems As Double
        Dim dblExpRace As Double, dblIncRace As Double, dblWinning As Double
        Dim dblTotExp As Double, dblOthInt As Double, dblIntInc As Double
        Dim dblRent As Double
        Dim i As Int32
        Dim strIncName As String, strIncDesc As String
        Dim dtOS As New DataTable
        Dim shVariable As Short
        ' Any runtime error jumps to Err_Handler, which logs and reports it and leaves the method.
        ' Controls already written before the error keep their new values.
        On Error GoTo Err_Handler
        'Fetch all other income detaiks
        strsql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString _
            & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"


        ' Only rows with MinorNo '0' are read, for the current assessee and assessment year.
        dtOS = Connect.GetTable(strsql)
        If dtOS.Rows.Count > 0 Then
            For i = 0 To dtOS.Rows.Count - 1
                ' The source name is upper-cased so that the exact and Contains tests below ignore
                ' case. The description is upper-cased only where it is tested for EXEMPT.
                strIncName = UCase(dtOS.Rows(i).Item("strOthIncomeSource").ToString)
                strIncDesc = dtOS.Rows(i).Item("OthIncOthInfo").ToString
                ' Only the first matching branch runs, so the order of the tests decides each
                ' row's bucket. PPF INTEREST hits its empty branch before the generic INTEREST
                ' test, so it is never counted. A dividend row is summed even if its description
                ' says exempt, because the EXEMPT test comes after it.
                If strIncName = "OTHER DIVIDENT" Then
                    dblDividend = dblDividend + Val(dtOS.Rows(i).Item("OthIncome").ToString)
                    dblTotExp = dblTotExp + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString)
                ElseIf strIncName = "PPF INTEREST" Then
                ElseIf UCase(strIncDesc).Contains("EXEMPT") Then
                ElseIf strIncName = "FAMILY PENSION" Then
                    ' Family pension adds the OthIncTaxable column, whereas the other buckets add
                    ' the gross OthIncome column.
                    dblOthInt = dblOthInt + Val(dtOS.Rows(i).Item("OthIncTaxable").ToString)
                    dblTotExp = dblTotExp + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString)
                ElseIf strIncName.Contains("RENT") Then
                    ' The name is matched as a substring, so any source name containing RENT lands
                    ' here, ahead of every interest test.
                    dblRent = dblRent + Val(dtOS.Rows(i).Item("OthIncome").ToString)
                    dblTotExp = dblTotExp + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString)
                ElseIf strIncName = "INCOME FROM OWNING RACE HORSES" Then
                    ' Race-horse income and its expenses are totalled separately and are kept out
                    ' of dblTotExp.
                    dblIncRace = dblIncRace + Val(dtOS.Rows(i).Item("OthIncome").ToString)
                    dblExpRace = dblExpRace + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString)
                ElseIf strIncName.Contains("WINNINGS") Then
                    ' Winnings carry no expenses, and their total is shown only as a spread row.
                    dblWinning = dblWinning + Val(dtOS.Rows(i).Item("OthIncome").ToString)
                ElseIf strIncName = "BANK SAVING A/C INTEREST" Then
                    ' Bank savings, term deposits and tax-refund interest are added onto the text
                    ' box's current value instead of a local total. The result therefore includes
                    ' whatever the box already held before this method ran.
                    txtOSbnksaving.Text = (Val(txtOSbnksaving.Text) + Val(dtOS.Rows(i).Item("OthIncome").ToString))
                ElseIf strIncName = "INTEREST ON FIXED DEPOSITES" Or strIncName = "INTEREST ON FIXED(TERM) DEPOSITES" Or _
                    strIncName = "BANK FDR INTEREST" Then
                    ' Three different source names all count as term-deposit interest.
                    txtOSTermDeposit.Text = (Val(txtOSTermDeposit.Text) + Val(dtOS.Rows(i).Item("OthIncome").ToString))
                ElseIf strIncName = "INTEREST ON IT REFUND" Then
                    txtOSTaxRefund.Text = (Val(txtOSTaxRefund.Text) + Val(dtOS.Rows(i).Item("OthIncome").ToString))
                ElseIf strIncName.Contains("INTEREST") Then
                    ' This catches any remaining name containing INTEREST, after the specific
                    ' interest names above have already taken their rows.
                    dblIntInc = dblIntInc + Val(dtOS.Rows(i).Item("OthIncome").ToString)
                    dblTotExp = dblTotExp + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString)
                ElseIf strIncName.Contains("VOLUNTARY CONTRIBUTIONS/DONATION FOR THE CORPUS") Then
                ElseIf Not Val(dtOS.Rows(i).Item("OthIncTaxable").ToString) = 0 And Not UCase(strIncDesc).Contains("EXEMPT") Then
                    dblOthInt = dblOthInt + Val(dtOS.Rows(i).Item("OthIncome").ToString)
                    dblTotExp = dblTotExp + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString)
                End If
            Next
        End If

        ' Common expenses are read without a MinorNo filter. Rows described exactly as
        ' "Depreciation" (a case-sensitive match) go to the depreciation box, and all other rows
        ' join the section 57 expense total.
        strsql = "select * from OthIncomeCommonExpenses where " & _
        "AssesseeNo='" & intAssesseeNo.ToString & _
          "'  and AY='" & strAY.ToString & "'"

        dtOS = Connect.GetTable(strsql)
        If dtOS.Rows.Count > 0 Then
            For i = 0 To dtOS.Rows.Count - 1
                strIncName = dtOS.Rows(i).Item("ExpenseDescription").ToString
                If strIncName = "Depreciation" Then
                    dblDepItems = dblDepItems + Val(dtOS.Rows(i).Item("Amount").ToString)
                Else
                    dblTotExp = dblTotExp + Val(dtOS.Rows(i).Item("Amount").ToString)
                End If
            Next
        End If

        ' Each Double is converted implicitly to text, so a zero total displays as 0 rather than
        ' blank.
        txtDividendsIncome.Text = dblDividend
        txtOSotherinterest.Text = dblIntInc
        txtRentalIncome.Text = dblRent
        shVariable = 0
        ' Clubbing income from the tax summary is folded into the "Others" amount before the
        ' spread rows are written.
        If dtTaxDetails.Rows.Count > 0 Then
            dblOthInt = dblOthInt + Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString)
        End If
        ' shVariable is the next free spread row. For example, with others = 0 and winnings = 500,
        ' the winnings go to row 0. If both are non-zero, others go to row 0 and winnings to row
        ' 1. A zero total writes nothing, so earlier cell contents stay.
        If Not dblOthInt = 0 Then
            sprOSOther_Sheet1.Cells(0, 0).Text = "Others"
            sprOSOther_Sheet1.Cells(0, 1).Value = dblOthInt
            shVariable += 1
        End If
        If Not dblWinning = 0 Then
            sprOSOther_Sheet1.Cells(shVariable, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprOSOther_Sheet1.Cells(shVariable, 1).Value = dblWinning
        End If
        txtExpensesSec57.Text = dblTotExp
        txtDepreciationSec57.Text = dblDepItems
        txtReceiptRaceHorse.Text = dblIncRace
        txtDeductionSec57RaceHorse.Text = dblExpRace
        ' Calls the sheet's change handler directly, passing a new view over sprOSOther and cell
        ' 0,0, so its logic runs on the values just written.
        sprOSOther_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprOSOther), 0, 0))
Exit_Handler:
        Exit Sub
Err_Handler:
        ' Logs the failing routine's name and reports the error, then resumes at Exit_Handler to
        ' leave the method.
        ClsError.LogError("frmITR7 - FillScheduleOS")
        ClsError.ReportErrors()
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Has no error handler, so any exception raised here passes to the caller. Nothing is written
    ''' if the tax summary has no rows.
    ''' </summary>
    Private Sub FillTaxDetails()
        Dim dblRegular As Double, dblTotalTax As Double
        If dtTaxDetails.Rows.Count > 0 Then
            dblTotalTax = Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString)
            dblRegular = Val(dtTaxDetails.Rows(0).Item("RegularTax").ToString)
            ' Example: if TaxOnTotalIncome is 8000 and RegularTax is 10000, the normal-rate box
            ' shows 10000 and the rebate box shows AgricultureTax. Otherwise the total tax is
            ' shown, and the rebate box keeps whatever text it already had.
            If dblTotalTax <= dblRegular Then
                txtNormalRateTax.Text = dblRegular
                txtRebate.Text = Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString)
            Else
                txtNormalRateTax.Text = dblTotalTax
            End If
            ' A rebate of zero, which includes blank text because Val("") is 0, causes the
            ' normal-rate tax set above to be overwritten. The new value is the "Regular Income"
            ' tax from TaxDetailsOther.
            If Val(txtRebate.Text) = 0 Then
                Dim dblIncTax As Double
                strsql = "select Tax from TaxDetailsOther where AssesseeNo=@AssesseeNo" _
                        & " and AY=@AY and Description='Regular Income'"

                ' blnIsMySql selects SQL Server or MySQL. Both branches run the same parameterised
                ' query, and each opens the shared connection only if it is not already open and
                ' leaves it open afterwards.
                If blnIsMySql = False Then
                    Dim cmdprsql As SqlCommand = New SqlCommand
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    cmdprsql = New SqlCommand(strsql, cnTPIT)
                    cmdprsql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    cmdprsql.Parameters.AddWithValue("@AY", strAY & "")
                    ' A DBNull result becomes 0. When no row matches, ExecuteScalar returns
                    ' Nothing, which also becomes 0 when stored in the Double.
                    dblIncTax = IIf(IsDBNull(cmdprsql.ExecuteScalar), 0, cmdprsql.ExecuteScalar)
                    txtNormalRateTax.Text = dblIncTax
                Else
                    Dim cmdprsql As MySqlCommand = New MySqlCommand
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    cmdprsql = New MySqlCommand(strsql, cnTPITMysql)
                    cmdprsql.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    cmdprsql.Parameters.AddWithValue("@AY", strAY & "")
                    dblIncTax = IIf(IsDBNull(cmdprsql.ExecuteScalar), 0, cmdprsql.ExecuteScalar)
                    txtNormalRateTax.Text = dblIncTax
                End If
            End If
            'Surcharge
            txtSurcharge.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SurCharge").ToString) = True, 0, Val(dtTaxDetails.Rows(0).Item("SurCharge").ToString))
            'Advance Tax
            txtAdvTaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString) = True, 0, Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString))
            ' The self-assessment box shows SAPaid plus TaxPaidBeforeSA. For example, 3000 + 2000
            ' gives 5000.
            txtSATaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SAPaid").ToString) = True, 0, Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString))
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + _
            IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString) = True, 0, Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString))
            'Aggricultural Income
            txtNetAgriculturalIncome.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgriIncome").ToString) = True, 0, Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString))
        End If
    End Sub

    ''' <summary>
    ''' Fills the voluntary-contribution fields from the first ScheduleVC row, then adds business
    ''' activities to the spread and fills the accounting and stock-valuation choices. Errors are
    ''' logged and reported the same way as in FillScheduleOS.
    ''' </summary>
    Private Sub FillScheduleVC_OA()
        On Error GoTo Err_Handler
        Dim dtVC As New DataTable
        'Voluntary Contribution Fillitem
        strsql = "Select * from ScheduleVC where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"

        dtVC = Connect.GetTable(strsql)
        ' Only the first ScheduleVC row is used. For these columns, a DBNull value is replaced by
        ' 0 before Val converts it.
        If dtVC.Rows.Count > 0 Then
            txtCorpusFund.Text = Val(dtVC.Rows(0).Item("Local_corpus").ToString)
            txtGrantsReceivedFormGovt.Text = Val(dtVC.Rows(0).Item("GrantsReceivedFormGovt").ToString)
            txtGrantsReceivedFromCompanie.Text = Val(dtVC.Rows(0).Item("GrantsReceivedFromCompanie").ToString)
            txtSpecificGrants.Text = Val(dtVC.Rows(0).Item("OtherSpecificGrants").ToString)
            txtOtherDonation.Text = Val(dtVC.Rows(0).Item("Local_other").ToString)
            txtOthCurpusTotal.Text = Val(dtVC.Rows(0).Item("TotLocalother").ToString)
            txtVoluntaryContriFund.Text = Val(IIf(IsDBNull(dtVC.Rows(0).Item("Local_Voluntary")), 0, dtVC.Rows(0).Item("Local_Voluntary")))
            txtFCorpusFund.Text = Val(IIf(IsDBNull(dtVC.Rows(0).Item("Foreign_corpus")), 0, dtVC.Rows(0).Item("Foreign_corpus")))
            txtFOtherThanCorpusFund.Text = Val(IIf(IsDBNull(dtVC.Rows(0).Item("Foreign_other")), 0, dtVC.Rows(0).Item("Foreign_other")))
            txtForeignContriFund.Text = Val(IIf(IsDBNull(dtVC.Rows(0).Item("Foreign_Foreign")), 0, dtVC.Rows(0).Item("Foreign_Foreign")))
            txtTotalContriFund.Text = Val(IIf(IsDBNull(dtVC.Rows(0).Item("TotalContribution")), 0, dtVC.Rows(0).Item("TotalContribution")))
            txtAnonymousAggregateInc.Text = Val(IIf(IsDBNull(dtVC.Rows(0).Item("Aggregate")), 0, dtVC.Rows(0).Item("Aggregate")))
            txtDonationRcvd.Text = Val(IIf(IsDBNull(dtVC.Rows(0).Item("donation5per")), 0, dtVC.Rows(0).Item("donation5per")))
            txtDonationChargable.Text = Val(IIf(IsDBNull(dtVC.Rows(0).Item("Donation115BBC")), 0, dtVC.Rows(0).Item("Donation115BBC")))
        End If

        'Fetch Bussiness And Profession Details added by Earlier By For Old Record Purpose
        Dim DTbp As New DataTable

        strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "

        DTbp = Connect.GetTable(strsql)
        If DTbp.Rows.Count > 0 Then
            For k As Int32 = 0 To DTbp.Rows.Count - 1
                ' The sheet is grown so that row k exists, always leaving one spare row after the
                ' data. For example, with RowCount 1 and k = 0, the test 0 < 0 is false, so
                ' RowCount becomes 2.
                If Not k < sprBusinessActivity_Sheet1.RowCount - 1 Then sprBusinessActivity_Sheet1.RowCount += 1
                ' The combo is reset to its first item on every pass, so the final state is the
                ' same as setting it once.
                cboOA.SelectedIndex = 0

                sprBusinessActivity_Sheet1.Cells(k, 0).Text = IIf(IsDBNull(DTbp.Rows(k).Item("BusinessCode")), "", DTbp.Rows(k).Item("BusinessCode")).ToString
                sprBusinessActivity_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(DTbp.Rows(k).Item("BusinessName")), "", DTbp.Rows(k).Item("BusinessName")).ToString
                sprBusinessActivity_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(DTbp.Rows(k).Item("BusinessNature")), "", DTbp.Rows(k).Item("BusinessNature")).ToString
            Next
        End If
        DTbp = New DataTable
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"

        DTbp = Connect.GetTable(strsql)

        If DTbp.Rows.Count > 0 Then
            cboAccountingMethod.Text = IIf(IsDBNull(DTbp.Rows(0).Item("MethodOfAccounting")), "", DTbp.Rows(0).Item("MethodOfAccounting"))
            ' Stored "True" shows Yes, and empty text (which includes DBNull) shows No. Any other
            ' value, such as "False", leaves the combo unchanged.
            If DTbp.Rows(0).Item("ChangeInMethodOfAccounting").ToString = "True" Then
                cboChangeInAccounting.Text = "Yes"
            ElseIf DTbp.Rows(0).Item("ChangeInMethodOfAccounting").ToString = "" Then
                cboChangeInAccounting.Text = "No"
            End If
            txtEffectOnProfit.Text = Val(IIf(IsDBNull(DTbp.Rows(0).Item("EffectOnPLFromAccountingStandard")), 0, DTbp.Rows(0).Item("EffectOnPLFromAccountingStandard")))

            cboRawMaterial.Text = IIf(IsDBNull(DTbp.Rows(0).Item("RawMaterial")), "", DTbp.Rows(0).Item("RawMaterial"))
            cboFinishedGoods.Text = IIf(IsDBNull(DTbp.Rows(0).Item("FinishedGoods")), "", DTbp.Rows(0).Item("FinishedGoods"))
            ' This uses the same True / empty / other mapping as the change-in-accounting choice
            ' above.
            If DTbp.Rows(0).Item("ChangeInStockValuation").ToString = "True" Then
                cboStockValuation.Text = "Yes"
            ElseIf DTbp.Rows(0).Item("ChangeInStockValuation").ToString = "" Then
                cboStockValuation.Text = "No"
            End If
            txtEffectOnProfitLoss.Text = Val(IIf(IsDBNull(DTbp.Rows(0).Item("EffectOnPLFromValuation")), 0, DTbp.Rows(0).Item("EffectOnPLFromValuation")))

        End If


' Normal exit point, also used by Err_Handler after it reports an error.
Exit_Handler:
        Exit Sub
Err_Handler:
        ClsError.LogError("frmITR7 - FillScheduleVC_OA")
        ClsError.ReportErrors()
        Resume Exit_Handler
    End Sub

End Class
