' Fills the special-rate income schedule, tax boxes and interest boxes of this return form from
' the assessee's saved records for one assessment year. The records come from SQL Server or MySQL,
' chosen by blnIsMySql. GetAssesseeTable runs any query that uses @AssesseeNo and @AY against the
' active connection and returns the rows, and both fill routines read their data through it.
' FillTaxDetails combines those rows with values already in the LTCG, STCG and set-off grids and
' with the first row of dtTaxDetails, so those grids and dtTaxDetails must be filled first. It
' ends by calling the AMTC change handler, while FillInterestDetails chooses the interest figures
' and sets the return code from the due and filing dates.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DITUtility.DITManage
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Private Function GetAssesseeTable(ByVal strQuery As String) As DataTable
        Dim dtResult As New DataTable
        ' Both branches do the same work; only the provider classes and the connection object
        ' differ, so any change to one branch has to be repeated in the other.
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then cnTPIT.Open()
            Using cmd As New SqlCommand(strQuery, cnTPIT)
                cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                cmd.Parameters.AddWithValue("@AY", If(strAY, ""))
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dtResult)
                End Using
            End Using
        Else
            If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then cnTPITMysql.Open()
            Using cmd As New MySqlCommand(strQuery, cnTPITMysql)
                cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                cmd.Parameters.AddWithValue("@AY", If(strAY, ""))
                Using da As New MySqlDataAdapter(cmd)
                    da.Fill(dtResult)
                End Using
            End Using
        End If
        Return dtResult
    End Function
    ''' <summary>
    ''' Builds sprIncChargebleIT3 one row at a time, with intCount always pointing at the next free
    ''' row. Column 0 holds the section label, column 1 the rate, column 2 the income, column 3 the
    ''' tax, and column 4 the LTCG amount where one exists. The sheet is not cleared here, so rows
    ''' past those written keep any earlier content.
    ''' </summary>
    Private Sub FillTaxDetails()
        Dim dblLTCG10 As Double
        Dim dblLTCG20 As Double
        Dim dblLTCG112A As Double
        Dim dblSTCG15P As Double
        Dim dblSTCG15Tax As Double
        Dim dblDividendIncome As Double
        Dim dblDividendTax As Double
        Dim dblIncUS115BBE As Double
        Dim dblIncUS115BBF As Double
        Dim dblWinning194BB As Double
        Dim intCount As Int16
        Dim dblCG10 As Double
        Dim dblCG12 As Double
        strsql = "select Desctiption,LTCG from TaxLTCGDetails where AssesseeNo=@AssesseeNo and AY=@AY"
        dt1 = New DataTable
        dt1 = GetAssesseeTable(strsql)
        ' If a description appears more than once, the last matching row wins; a description with
        ' no row leaves its variable at 0.
        For intM = 0 To dt1.Rows.Count - 1
            If dt1.Rows(intM)("Desctiption").ToString = "LTCG10" Then
                dblLTCG10 = Val(dt1.Rows(intM)("LTCG").ToString)
            ElseIf dt1.Rows(intM)("Desctiption").ToString = "LTCG20" Then
                dblLTCG20 = Val(dt1.Rows(intM)("LTCG").ToString)
            ElseIf dt1.Rows(intM)("Desctiption").ToString = "LTCG112A" Then
                dblLTCG112A = Val(dt1.Rows(intM)("LTCG").ToString)
            End If
        Next

        strsql = "select Income,Tax,Description from TaxDetailsOther where AssesseeNo=@AssesseeNo and AY=@AY"
        dt1 = New DataTable
        dt1 = GetAssesseeTable(strsql)
        For intM = 0 To dt1.Rows.Count - 1
            ' The match is on the exact description text, and any other description is ignored.
            Select Case dt1.Rows(intM)("Description").ToString
                Case "STCG Taxable@15%"
                    dblSTCG15P = Val(dt1.Rows(intM)("Income").ToString)
                    dblSTCG15Tax = Val(dt1.Rows(intM)("Tax").ToString)
                Case "Dividend u/s 115BBDA"
                    dblDividendIncome = Val(dt1.Rows(intM)("Income").ToString)
                    dblDividendTax = Val(dt1.Rows(intM)("Tax").ToString)
                Case "Deemed Income u/s 115BBE"
                    dblIncUS115BBE = Val(dt1.Rows(intM)("Income").ToString)
                Case "Income u/s 115BBF"
                    dblIncUS115BBF = Val(dt1.Rows(intM)("Income").ToString)
                Case "Winning Receipts"
                    dblWinning194BB = Val(dt1.Rows(intM)("Income").ToString)
            End Select
        Next
        intCount = 0
        dblCG10 = Val(sprLTCG_Sheet1.Cells(25, 4).Value) + Val(sprLTCG_Sheet1.Cells(59, 4).Value) + Val(sprLTCG_Sheet1.Cells(95, 4).Value)
        ' dblCG12 is the sum of column 4 at rows 40 and 74 of the LTCG grid; Val turns an empty
        ' cell into 0.
        dblCG12 = Val(sprLTCG_Sheet1.Cells(40, 4).Value) + Val(sprLTCG_Sheet1.Cells(74, 4).Value)

        ' This row is written only when both dblCG12 and set-off cell (9,5) are positive, and its
        ' income is the smaller of the two. For example, dblCG12 = 50000 with a set-off of 30000
        ' gives 30000.
        If dblCG12 > 0 And Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value) > 0 Then
            ' Adds a row whenever intCount reaches the last row, so the sheet always keeps one
            ' spare row below the next one to be written.
            If intCount >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
            If cboResStatus.Text = "Non-Resident" Then
                sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Value = "5ADiiiP"
            Else
                sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Value = "2A"
            End If
            sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = 0.1
            If dblCG12 >= Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value) Then
                sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value)
            Else
                sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = dblCG12
            End If
            ' A tax figure is written only when the LTCG112A amount is positive; for example,
            ' 125000 gives 12500. Otherwise column 4 repeats the income from column 2, and column
            ' 3 is left as it was.
            If dblLTCG112A > 0 Then

                sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = Math.Round(dblLTCG112A * 0.1)
                sprIncChargebleIT3_Sheet1.Cells(intCount, 4).Text = dblLTCG112A
            Else
                sprIncChargebleIT3_Sheet1.Cells(intCount, 4).Text = Val(sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Value)
            End If
            intCount += 1
        End If
        ' Unlike the other rows, the without-indexing row is written every time, even when its
        ' income works out to 0.
        If intCount >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
        If cboResStatus.Text = "Non-Resident" Then
            sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Text = "112(1)(c)(iii)(Long term capital gains on transfer of unlisted securities in the case of non-residents)"
        Else
            sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Text = "112 proviso Long term capital gains (without indexing)"

        End If

        sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = 0.1
        ' When dblCG12 is not positive, the full set-off cell (9,5) is used. Otherwise the income
        ' is 0 whenever that cell does not exceed dblCG12, and the whole cell value when it does.
        ' For example, a set-off of 30000 against dblCG12 = 50000 gives 0, while 80000 gives
        ' 80000.
        If dblCG12 <= 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value)
        Else
            sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = IIf(Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value) - dblCG12 <= 0, 0, Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value))
        End If
        If dblLTCG10 > 0 Then

            sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = Math.Round(dblLTCG10 * 0.1)
            sprIncChargebleIT3_Sheet1.Cells(intCount, 4).Text = dblLTCG10
        End If
        intCount += 1


        ' The with-indexing row appears only when set-off cell (10,5) is positive; at rate 0.2, an
        ' LTCG20 of 40000 gives a tax of 8000.
        If Val(sprSetoffBfLosses_Sheet1.Cells(10, 5).Value) > 0 Then

            If intCount >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
            sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Text = "112 Long term capital gains (with indexing)"
            sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(10, 5).Value)
            If dblLTCG20 > 0 Then
                sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = Math.Round(dblLTCG20 * 0.2)
                sprIncChargebleIT3_Sheet1.Cells(intCount, 4).Text = dblLTCG20
            End If
            intCount += 1
        End If
        ' The row is written only when the stored STCG tax is positive. A positive STCG grid cell
        ' (54,4) chooses the "PTI_STCG15P" code over the 111A label. Its tax is not rounded, so
        ' 100001 gives 15000.15.
        If dblSTCG15Tax > 0 Then

            If Val(sprSTCG_Sheet1.Cells(54, 4).Value) > 0 Then
                If intCount >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
                sprIncChargebleIT3_Sheet1.RowCount += 1
                sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Value = "PTI_STCG15P"
                sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = 0.15
                sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = dblSTCG15P
                sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = dblSTCG15P * 0.15
                intCount += 1
            Else
                If intCount >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
                sprIncChargebleIT3_Sheet1.RowCount += 1
                sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Text = "111A (STCG on shares where STT paid)"
                sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = 0.15
                sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = dblSTCG15P
                sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = dblSTCG15P * 0.15
                intCount += 1
            End If
        End If

        ' Math.Round with no mode rounds halves to the nearest even number, and this applies to
        ' every rounded tax in this method.
        If dblDividendTax > 0 Then
            If intCount >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
            sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Text = "115BBDA (Dividend income from domestic company exceeding Rs.10lakh)"
            sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = dblDividendIncome
            sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = Math.Round(dblDividendIncome * 0.1)
            intCount += 1
        End If
        ' At rate 0.6, an income of 100000 gives a tax of 60000.
        If dblIncUS115BBE > 0 Then
            If intCount >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
            sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Text = "115BBE - Tax on income referred to in sections 68 or 69 or 69A or 69B or 69C or 69D"
            sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = 0.6
            sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = dblIncUS115BBE
            sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = Math.Round(dblIncUS115BBE * 0.6)
            intCount += 1
        End If
        If dblIncUS115BBF > 0 Then
            If intCount >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
            sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Text = "115BBF -Tax on income from patent"
            sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = dblIncUS115BBF
            sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = Math.Round(dblIncUS115BBF * 0.1)
            intCount += 1
        End If
        ' This block does not check or grow the row count before writing at intCount.
        If dblWinning194BB > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = 0.3
            sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = dblWinning194BB
            sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = Math.Round(dblWinning194BB * 0.3)
            intCount += 1
        End If
        ' The totals are cleared first and then rebuilt over the first NonEmptyRowCount rows,
        ' summing income (column 2) into the schedule total and tax (column 3) into the tax total.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For intCount = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Value)
        Next

        ' Only the first row of dtTaxDetails is read, and nothing below runs when that table has
        ' no rows.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim dblTaxTotalIncome As Double
            Dim dblNormalRateTax As Double
            Dim dblLTCGTax As Double
            dblTaxTotalIncome = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString))
            dblNormalRateTax = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("RegularTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("RegularTax").ToString))
            dblLTCGTax = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("LTCGTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString))
            ' When the tax on total income is not more than the regular tax, the regular tax is
            ' shown and the agriculture tax goes into the rebate box. Otherwise the tax on total
            ' income is shown and the rebate box keeps its earlier value.
            If dblTaxTotalIncome + dblLTCGTax > 0 Then
                If dblTaxTotalIncome <= dblNormalRateTax Then
                    txtNormalRateTax.Text = dblNormalRateTax
                    txtRebate.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString))
                Else
                    txtNormalRateTax.Text = dblTaxTotalIncome
                End If
            End If
            ' A zero rebate box replaces the normal-rate tax with the Tax of the 'Regular Income'
            ' row, or 0 when that value is DBNull. This happens even if the block above has just
            ' set that box.
            If Val(txtRebate.Text) = 0 Then
                Dim dblRebate As Double
                dblRebate = 0
                strsql = "select Tax from TaxDetailsOther where AssesseeNo=@AssesseeNo and AY=@AY and Description='Regular Income'"

                If blnIsMySql = False Then
                    If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then cnTPIT.Open()
                    Dim cmd As New SqlCommand
                    cmd = New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("@AY", If(strAY, ""))
                    dblRebate = IIf(IsDBNull(cmd.ExecuteScalar), 0, cmd.ExecuteScalar)
                    txtNormalRateTax.Text = dblRebate
                Else
                    If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then cnTPITMysql.Open()
                    Dim cmd As New MySqlCommand
                    cmd = New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("@AY", If(strAY, ""))
                    dblRebate = IIf(IsDBNull(cmd.ExecuteScalar), 0, cmd.ExecuteScalar)
                    txtNormalRateTax.Text = dblRebate
                End If
            End If
            ' Takes 25% of a 60% tax on the 115BBE total; for example, 100000 gives 60000 and then
            ' 15000.
            txtSur25.Text = Math.Round(Val(txtOSTot115BBE.Text) * 0.6 * 0.25)
            ' The surcharge is copied only while the tax-payable box is positive; otherwise the
            ' box keeps what it already held.
            If Val(txtTaxPayableOnTotalIncome.Text) > 0 Then
                txtSurcharge.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SurCharge").ToString), 0, Val(dtTaxDetails.Rows(0).Item("SurCharge").ToString))
            End If
            txtAdvTaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString))
            txtSATaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SAPaid").ToString), 0, Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString))
            ' The self-assessment box ends up as SAPaid plus TaxPaidBeforeSA, so their order
            ' matters: the first line sets the box and the second adds to it.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString))
            txtGrossAgri.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString))
            txtExpenditureIncome.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString))

            ' Relief rows are loaded only when the stored Relief is positive. Only sections "90"
            ' and "91" fill boxes, and a later row for the same section overwrites an earlier one.
            If Val(dtTaxDetails.Rows(0).Item("Relief").ToString) > 0 Then

                strsql = "Select Section,Amount from ReliefDetails where AssesseeNo=@AssesseeNo and AY=@AY"
                dt1 = New DataTable
                dt1 = GetAssesseeTable(strsql)
                For intM = 0 To dt1.Rows.Count - 1
                    If dt1.Rows(intM)("Section").ToString = "90" Then
                        txtRelief90.Text = Val(dt1.Rows(intM)("Amount").ToString)
                    ElseIf dt1.Rows(intM)("Section").ToString = "91" Then
                        txtRelief91.Text = Val(dt1.Rows(intM)("Amount").ToString)
                    End If
                Next
            End If
        End If

        ' Calls the change handler directly, with Nothing as both sender and event arguments, so
        ' that the AMTC values are recomputed from the filled boxes; the handler therefore has to
        ' work without a real sender or event.
        sprSchAMTC_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Reads only the first InterestDetails row, and leaves every box unchanged when the assessee
    ''' has no row for the year.
    ''' </summary>
    Private Sub FillInterestDetails()
        Dim dt1 As New DataTable
        Dim strORDate, strRDate As String
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = @AssesseeNo AND AY = @AY"
        dt1 = GetAssesseeTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' A flag of 1 or more shows the user-entered amount; any other value, including text
            ' that Val reads as 0, shows the system-computed amount. The same rule is applied to
            ' 234A, 234B, 234C and 234F.
            If Val(dt1.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dt1.Rows(0).Item("Int234AUser").ToString
            Else
                txtInt234A.Text = dt1.Rows(0).Item("Int234ASystem").ToString
            End If
            If Val(dt1.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dt1.Rows(0).Item("Int234BUser").ToString
            Else
                txtInt234B.Text = dt1.Rows(0).Item("Int234BSystem").ToString
            End If
            If Val(dt1.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dt1.Rows(0).Item("Int234CUser").ToString
            Else
                txtInt234C.Text = dt1.Rows(0).Item("Int234CSystem").ToString
            End If
            If Val(dt1.Rows(0).Item("Int234FTic").ToString) >= 1 Then
                txtInt234F.Text = dt1.Rows(0).Item("Int234FUser").ToString
            Else
                txtInt234F.Text = dt1.Rows(0).Item("Int234FSystem").ToString
            End If
            strORDate = dt1.Rows(0).Item("DueDate").ToString
            ' One particular stored due date is replaced by a later one before the comparison
            ' below, so returns with that due date are judged against the later date.
            If CDate(strORDate) = CDate("30/09/2019") Then
                strORDate = "31/10/2019"
            End If
            strRDate = dt1.Rows(0).Item("ReturnFileOn").ToString
            ' Applies only to original returns: filing on or before the due date selects code
            ' index 0, and filing later selects index 1. When either value is not a valid date,
            ' the selection is left unchanged.
            If cboReturnType.Text = "Original" Then
                If IsDate(strORDate) And IsDate(strRDate) Then
                    If CDate(strORDate) >= CDate(strRDate) Then
                        Me.cboReturnCode.SelectedIndex = 0
                    Else
                        Me.cboReturnCode.SelectedIndex = 1
                    End If
                End If
            End If
        End If
    End Sub

End Class
