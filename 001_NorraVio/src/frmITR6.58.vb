' Loads one assessee's saved figures for the year in strAY from the database and shows them on
' this form's text boxes and grids. FillInterestDetails fills the interest amounts and picks the
' return code. FillTaxDetails builds the special-rate income grid and fills the tax, surcharge,
' payments and relief boxes. FillExemptIncome sorts other-income rows into exempt totals and rows
' of the exempt grid. The methods share the form fields strsql, dt1, intM and i, and key every
' query on intAssesseeNo and strAY. FillTaxDetails reads rows from dtTaxDetails and values already
' in txtBalanceTotalIncome, txtGrossTotalIncome, txtDeemedSurcharge and
' txtTaxPayableOnTotalIncome, so those must be filled before it runs.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Only the first InterestDetails row is used; if there are no rows, nothing on the form
	''' changes.
	''' </summary>
	Private Sub FillInterestDetails()
		Dim dtInterest As New DataTable
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dtInterest = Connect.GetTable(strsql)

		If dtInterest.Rows.Count > 0 Then
			' For each of 234A, 234B, 234C and 234F, a Tic flag of 1 or more means the user's
			' amount is shown; otherwise the system amount is shown.
			If Val(dtInterest.Rows(0).Item("Int234ATic").ToString) >= 1 Then
				txtInt234A.Text = dtInterest.Rows(0).Item("Int234AUser").ToString
			Else
				txtInt234A.Text = dtInterest.Rows(0).Item("Int234ASystem").ToString
			End If
			If Val(dtInterest.Rows(0).Item("Int234BTic").ToString) >= 1 Then
				txtInt234B.Text = dtInterest.Rows(0).Item("Int234BUser").ToString
			Else
				txtInt234B.Text = dtInterest.Rows(0).Item("Int234BSystem").ToString
			End If
			If Val(dtInterest.Rows(0).Item("Int234CTic").ToString) >= 1 Then
				txtInt234C.Text = dtInterest.Rows(0).Item("Int234CUser").ToString
			Else
				txtInt234C.Text = dtInterest.Rows(0).Item("Int234CSystem").ToString
			End If
			If Val(dtInterest.Rows(0).Item("Int234FTic").ToString) >= 1 Then
				txtInt234F.Text = dtInterest.Rows(0).Item("Int234FUser").ToString
			Else
				txtInt234F.Text = dtInterest.Rows(0).Item("Int234FSystem").ToString
			End If
			'Return Code-Original/Revised
			Dim strdueDate As String = dtInterest.Rows(0).Item("DueDate").ToString
			' This one stored due date is replaced by a later date before it is compared with the
			' filing date.
			If IsDate(strdueDate) AndAlso CDate(strdueDate) = CDate("30/09/2018") Then
				strdueDate = "31/10/2018"
			End If
			Dim strFilingDate As String = dtInterest.Rows(0).Item("ReturnFileOn").ToString
			' The return code is only set for an original or not-yet-chosen return, and only when
			' both dates parse. Filing on or before the due date gives index 0, and filing after
			' it gives index 1.
			If cboReturnType.Text = "Original" Or cboReturnType.Text = "" Then
				If IsDate(strdueDate) And IsDate(strFilingDate) Then
                    If CDate(strFilingDate) <= CDate(strdueDate) Then
                        cboReturnCode.SelectedIndex = 0
                    Else
                        cboReturnCode.SelectedIndex = 1
                    End If
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Fills the special-rate grid from two tables and then the tax boxes from dtTaxDetails, which
	''' must already hold the assessee's tax row.
	''' </summary>
	Private Sub FillTaxDetails()
		Dim imt As Short = 0

        strsql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
		dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

		Dim dblLTCG111A As Double
		Dim dblLTCG112 As Double
		' The counter imt counts every row, including rows whose LTCG is zero or less, so position
		' decides the meaning. Row one feeds dblLTCG111A, row two feeds dblLTCG112, and later rows
		' are ignored. For example, rows with LTCG 0 and 40000 give dblLTCG112 = 40000 and leave
		' dblLTCG111A at zero.
		If dt1.Rows.Count > 0 Then
			imt = 1
			For intM = 0 To (dt1.Rows.Count - 1)
				If Val(dt1.Rows(intM).Item("LTCG").ToString) > 0 Then
					If imt = 1 Then
						dblLTCG111A = Val(dt1.Rows(intM).Item("LTCG").ToString)
					ElseIf imt = 2 Then
						dblLTCG112 = Val(dt1.Rows(intM).Item("LTCG").ToString)
					End If
				End If
				imt = imt + 1
			Next intM
		End If

        strsql = "select Income,Tax,Description from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
		dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
		Dim dblSTCG15 As Double
		Dim dbl111A As Double
		Dim dbl115A As Double
		Dim dbl115BBD As Double
		Dim dbl115AB As Double
		Dim dbl115ABA As Double
		' Rows are told apart only by an exact match on Description. If a description appears more
		' than once, the last matching row wins.
		If dt1.Rows.Count > 0 Then
			For intM = 0 To (dt1.Rows.Count - 1)
				If dt1.Rows(intM).Item("Description").ToString = "STCG Taxable@15%" Then
					dblSTCG15 = Val(dt1.Rows(intM).Item("Income").ToString)
					dbl111A = Val(dt1.Rows(intM).Item("Tax").ToString)
				ElseIf dt1.Rows(intM).Item("Description").ToString = "u/s 115BBD" Then
					dbl115BBD = Val(dt1.Rows(intM).Item("Income").ToString)
					dbl115AB = Val(dt1.Rows(intM).Item("Tax").ToString)
				ElseIf dt1.Rows(intM).Item("Description").ToString = "u/s 115A(1)(b)(A)" Then
					dbl115ABA = Val(dt1.Rows(intM).Item("Income").ToString)
				End If
			Next intM
		End If

		' Grid rows are written from row 0 down, with one row per positive amount. The columns are
		' section text, rate, income and tax. A row is added when the write position reaches the
		' last row.
		imt = 0
		If dblLTCG111A > 0 Then
			If imt >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
			sprIncChargebleIT3_Sheet1.Cells(imt, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
			sprIncChargebleIT3_Sheet1.Cells(imt, 1).Text = 0.1
			sprIncChargebleIT3_Sheet1.Cells(imt, 2).Text = dblLTCG111A
			' Tax here is income times the rate. For example, 50000 at 0.1 gives 5000.
			sprIncChargebleIT3_Sheet1.Cells(imt, 3).Text = dblLTCG111A * 0.1
			imt = imt + 1
		End If
		If dblLTCG112 > 0 Then
			If imt >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
			sprIncChargebleIT3_Sheet1.RowCount += 1
			sprIncChargebleIT3_Sheet1.Cells(imt, 0).Text = "112 (LTCG on others)"
			sprIncChargebleIT3_Sheet1.Cells(imt, 1).Text = 0.2
			sprIncChargebleIT3_Sheet1.Cells(imt, 2).Text = dblLTCG112
			sprIncChargebleIT3_Sheet1.Cells(imt, 3).Text = dblLTCG112 * 0.2
			imt = imt + 1
		End If

		If dbl111A > 0 Then
			If imt >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
			sprIncChargebleIT3_Sheet1.RowCount += 1
			sprIncChargebleIT3_Sheet1.Cells(imt, 0).Text = "111A (STCG on shares where STT paid)"
			sprIncChargebleIT3_Sheet1.Cells(imt, 1).Text = 0.15
			sprIncChargebleIT3_Sheet1.Cells(imt, 2).Text = dblSTCG15
			sprIncChargebleIT3_Sheet1.Cells(imt, 3).Text = dblSTCG15 * 0.15
			imt = imt + 1
		End If

		If dbl115BBD > 0 Then
			If imt >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
			sprIncChargebleIT3_Sheet1.RowCount += 1
			sprIncChargebleIT3_Sheet1.Cells(imt, 0).Text = "115BBD-Tax on Dividend of an Indian Company from specified foreign Company"
			sprIncChargebleIT3_Sheet1.Cells(imt, 1).Text = 0.15
			sprIncChargebleIT3_Sheet1.Cells(imt, 2).Text = dbl115BBD
			' For 115BBD, the tax column takes the stored tax from TaxDetailsOther instead of
			' computing income times rate.
			sprIncChargebleIT3_Sheet1.Cells(imt, 3).Text = dbl115AB
			imt = imt + 1
		End If
        If dbl115ABA > 0 Then
            If imt >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount += 1
            sprIncChargebleIT3_Sheet1.RowCount += 1
            sprIncChargebleIT3_Sheet1.Cells(imt, 0).Text = "115A(1)(b)(A)- Income from royalty and technical services"
            sprIncChargebleIT3_Sheet1.Cells(imt, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(imt, 2).Text = dbl115ABA
            ' Only the 115A(1)(b)(A) tax is rounded. For example, 12345 gives Math.Round(1234.5),
            ' which is 1234 under banker's rounding.
            sprIncChargebleIT3_Sheet1.Cells(imt, 3).Text = Math.Round(dbl115ABA * 0.1)
            imt = imt + 1
        End If


        ' The totals are cleared to "" so that Val treats them as 0. Both columns are then summed
        ' over every non-empty grid row.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For imt = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(imt, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(imt, 3).Value)
        Next

        If dtTaxDetails.Rows.Count > 0 Then
            Dim dblTaxOnTotalIncome As Double
            Dim dblRegularTax As Double

            dblTaxOnTotalIncome = CDbl(Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString))
            dblRegularTax = CDbl(Val(dtTaxDetails.Rows(0).Item("RegularTax").ToString))

            ' Normal-rate tax ends up as the larger of TaxOnTotalIncome and RegularTax. The rebate
            ' is only set from AgricultureTax when RegularTax is the larger or equal one.
            If dblTaxOnTotalIncome <= dblRegularTax Then
                txtNormalRateTax.Text = dblRegularTax
                txtRebate.Text = Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString)
            Else
                txtNormalRateTax.Text = dblTaxOnTotalIncome
            End If

            ' When there is no rebate, normal-rate tax is replaced by the Tax of the 'Regular
            ' Income' row. That query is parameterised and sent to SQL Server or MySQL depending
            ' on blnIsMySql. The connection is opened if needed and left open.
            If Val(txtRebate.Text) = 0 Then
                strsql = "select Tax from TaxDetailsOther where AssesseeNo=@AssesseeNo and AY=@AY and Description='Regular Income'"
                If blnIsMySql = False Then
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    Dim sqlCom As New SqlCommand
                    sqlCom = New SqlCommand(strsql, cnTPIT)
                    sqlCom.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    sqlCom.Parameters.AddWithValue("@AY", If(strAY, ""))
                    txtNormalRateTax.Text = Val(sqlCom.ExecuteScalar)
                Else
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If

                    Dim sqlCom As New MySqlCommand
                    sqlCom = New MySqlCommand(strsql, cnTPITMysql)
                    sqlCom.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    sqlCom.Parameters.AddWithValue("@AY", If(strAY, ""))
                    txtNormalRateTax.Text = Val(sqlCom.ExecuteScalar)
                End If
            End If


            txtTaxPaid115JD.Text = Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString)

            ' Surcharge is only touched when balance total income is above this threshold;
            ' otherwise the box keeps its current text. With deemed surcharge present, it is 12%
            ' or 7% of tax payable, depending on gross total income. For example, 300000 at 7%
            ' gives 21000. Otherwise the stored SurCharge is used.
            If Val(txtBalanceTotalIncome.Text) > 10000100 Then
                If Val(txtDeemedSurcharge.Text) > 0 And Val(txtGrossTotalIncome.Text) > 100000100 Then
                    txtSurcharge.Text = Math.Round(Val(txtTaxPayableOnTotalIncome.Text) * 0.12)
                ElseIf Val(txtDeemedSurcharge.Text) > 0 And Val(txtGrossTotalIncome.Text) > 10000100 Then
                    txtSurcharge.Text = Math.Round(Val(txtTaxPayableOnTotalIncome.Text) * 0.07)
                Else
                    txtSurcharge.Text = Val(dtTaxDetails.Rows(0).Item("SurCharge").ToString)
                End If
            End If

            txtAdvTaxPaid.Text = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)
            txtSATaxPaid.Text = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString)
            ' Self-assessment paid shown is SAPaid plus TaxPaidBeforeSA.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString)

            txtGrossAgri.Text = Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString)
            txtExpenditureIncome.Text = Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString)
            ' Relief rows are only read when the stored Relief is positive. Sections other than
            ' 89, 90 and 91 are ignored, and a repeated section overwrites the earlier amount.
            If Val(dtTaxDetails.Rows(0).Item("Relief").ToString) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    For intM = 0 To (dt1.Rows.Count - 1)
                        If dt1.Rows(intM).Item("Section").ToString = "89" Then
                            txtRelief89.Text = Val(dt1.Rows(intM).Item("Amount").ToString)
                        ElseIf dt1.Rows(intM).Item("Section").ToString = "90" Then
                            txtRelief90.Text = Val(dt1.Rows(intM).Item("Amount").ToString)
                        ElseIf dt1.Rows(intM).Item("Section").ToString = "91" Then
                            txtRelief91.Text = Val(dt1.Rows(intM).Item("Amount").ToString)
                        End If
                    Next intM
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Sorts the assessee's other-income rows (MinorNo '0') and capital-gain figures into exempt
    ''' interest, dividend and LTCG totals, plus one exempt-grid row per other exempt item. The
    ''' shared field i is the next grid row to write.
    ''' </summary>
    Private Function FillExemptIncome() As Double
        Dim dblExmptInterestAmount As Double = 0
        Dim dblExmptDividendAmount As Double = 0
        Dim dblExmptCGAmount As Double = 0
        i = 0
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        For intM = 0 To (dt1.Rows.Count - 1)
            ' The grid gets an extra row once the write position reaches the count of filled rows.
            If i >= sprExempt_Sheet1.NonEmptyRowCount Then sprExempt_Sheet1.RowCount += 1
            If DicExemptItemList.ContainsKey(dt1.Rows(intM).Item("strOthIncomeSource").ToString) Then
                ' A source found in DicExemptItemList is routed by its mapped code. Dividend codes
                ' and "Int" go into running totals, and anything else becomes its own grid row.
                Select Case DicExemptItemList.Item(dt1.Rows(intM).Item("strOthIncomeSource").ToString).ToString
                    Case "115BBDA", "10(34)"
                        dblExmptDividendAmount = dblExmptDividendAmount + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    Case "Int"
                        dblExmptInterestAmount = dblExmptInterestAmount + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    Case Else
                        sprExempt_Sheet1.RowCount += 1
                        ' This sets i to the first empty row after the filled ones. With 3 filled
                        ' rows, i becomes 2 and then 3. With none, -1 becomes 0.
                        i = sprExempt_Sheet1.NonEmptyRowCount - 1
                        If i < 0 Then i = 0 Else i += 1
                        sprExempt_Sheet1.Cells(i, 0).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                        sprExempt_Sheet1.Cells(i, 1).Text = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                        i += 1
                End Select
            Else
                ' A source not in the dictionary counts as exempt only if its info text contains
                ' "EXEMPT", ignoring case. It goes to the interest total when the source mentions
                ' interest, and to a grid row otherwise. Rows without "EXEMPT" are skipped.
                Dim strComment As String = dt1.Rows(intM).Item("OthIncOthInfo").ToString
                If UCase(strComment).Contains("EXEMPT") And UCase(dt1.Rows(intM).Item("strOthIncomeSource").ToString).Contains("INTEREST") Then
                    dblExmptInterestAmount = dblExmptInterestAmount + Val(dt1.Rows(intM).Item("OthIncome").ToString)
                ElseIf UCase(strComment).Contains("EXEMPT") Then
                    sprExempt_Sheet1.Cells(i, 1).Value = Val(dt1.Rows(intM).Item("OthIncome").ToString)
                    sprExempt_Sheet1.Cells(i, 0).Text = dt1.Rows(intM).Item("strOthIncomeSource").ToString
                    i += 1
                End If
            End If
        Next intM

        strsql = "Select us947111A,us947Not111A,LTCG10,ExemptAgriculture,LandAcquired From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        ' Only the first CGOther row is read. LTCG10 adds to the exempt capital-gain total, and
        ' positive agriculture and land-acquired amounts each add a grid row.
        If dt1.Rows.Count > 0 Then
            dblExmptCGAmount = dblExmptCGAmount + Val(dt1.Rows(0).Item("LTCG10").ToString)
            If Val(dt1.Rows(0).Item("ExemptAgriculture").ToString) > 0 Then
                sprExempt_Sheet1.RowCount += 1
                sprExempt_Sheet1.Cells(i, 0).Text = "Agriculture"
                sprExempt_Sheet1.Cells(i, 1).Value = Val(dt1.Rows(0).Item("ExemptAgriculture").ToString)
                i += 1
            End If

            If Val(dt1.Rows(0).Item("LandAcquired").ToString) > 0 Then
                sprExempt_Sheet1.RowCount += 1
                sprExempt_Sheet1.Cells(i, 0).Text = "Land Acquired"
                sprExempt_Sheet1.Cells(i, 1).Value = Val(dt1.Rows(0).Item("LandAcquired").ToString)
                i += 1
            End If
            ' The two us947 amounts go into fixed cells of the STCG grid before CalculateTotalCG
            ' runs, so that call sees them.
            sprSTCG_Sheet1.Cells(25, 4).Value = Val(dt1.Rows(0).Item("us947111A").ToString)
            sprSTCG_Sheet1.Cells(58, 4).Value = Val(dt1.Rows(0).Item("us947Not111A").ToString)
        End If
        CalculateTotalCG()

        ' Exempt capital gain also includes the sum of LTCG on these listed asset types recorded
        ' at a zero tax rate.
        Dim strSFilterCGForExempt As String = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0"

        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and " & strSFilterCGForExempt & ""

        dblExmptCGAmount = dblExmptCGAmount + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)


        txtInterestExmptIncome.Text = dblExmptInterestAmount
        txtDividendExmptIncome.Text = dblExmptDividendAmount
        txtLTCGExmptIncome.Text = dblExmptCGAmount

        ' A positive total profit share from firms is written as one more exempt row at position
        ' i.
        strsql = "SELECT sum(ProfitShare) FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        Dim strIncomeFromFirm As String = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        If Val(strIncomeFromFirm) > 0 Then
            sprExempt_Sheet1.RowCount += 1
            sprExempt_Sheet1.Cells(i, 0).Text = "Profit Share"
            sprExempt_Sheet1.Cells(i, 1).Value = strIncomeFromFirm
        End If

        ' Calls the exempt grid's change handler directly, with no sender or event arguments,
        ' after every row has been written.
        sprExempt_Change(Nothing, Nothing)
    End Function

End Class
