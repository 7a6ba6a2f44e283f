' Fills the interest and tax sections of a return-entry form from database rows for the current
' assessee and assessment year, both taken from intAssesseeNo and strAY. FillInterestDetails picks
' between stored user and system interest amounts and sets the return code from the due and filing
' dates. FillTaxDetails builds the special-rate income grid row by row with a shared row counter,
' then totals it. It reads values already in the LTCG and set-off grids, so those grids must be
' filled first. It also needs dtTaxDetails to be loaded already, and it reuses the shared strsql,
' dt1 and intM.
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first matching row is read; if there is none, every control keeps its current
    ''' value.
    ''' </summary>
    Private Sub FillInterestDetails()
        Dim dtInt As New DataTable
        Dim dte As String
        Dim dteReturn As String

        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dtInt = Connect.GetTable(strsql)
        If dtInt.Rows.Count > 0 Then
            ' For each interest section, a flag value of 1 or more means the user's own amount
            ' overrides the system amount. Val gives 0 for empty or non-numeric text, so a missing
            ' flag falls back to the system value.
            If Val(dtInt.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dtInt.Rows(0).Item("Int234AUser").ToString
            Else
                txtInt234A.Text = dtInt.Rows(0).Item("Int234ASystem").ToString
            End If
            If Val(dtInt.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dtInt.Rows(0).Item("Int234BUser").ToString
            Else
                txtInt234B.Text = dtInt.Rows(0).Item("Int234BSystem").ToString
            End If
            If Val(dtInt.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dtInt.Rows(0).Item("Int234CUser").ToString
            Else
                txtInt234C.Text = dtInt.Rows(0).Item("Int234CSystem").ToString
            End If

            If Val(dtInt.Rows(0).Item("Int234FTic").ToString) >= 1 Then
                txtInt234F.Text = dtInt.Rows(0).Item("Int234FUser").ToString
            Else
                txtInt234F.Text = dtInt.Rows(0).Item("Int234FSystem").ToString
            End If

            ' A stored due date equal to one fixed date is moved to a later fixed date before the
            ' comparison below, so filing between the two still counts as on time.
            dte = dtInt.Rows(0).Item("DueDate").ToString
            If CDate(dte) = CDate("30/09/2019") Then
                dte = "31/10/2019"
            End If

            dteReturn = dtInt.Rows(0).Item("ReturnFileOn").ToString
            ' The return code is set only for an original return or when no type is chosen yet. If
            ' either date does not parse, the current selection is kept.
            If cboReturnType.Text = "Original" Or cboReturnType.Text = "" Then
                If IsDate(dte) And IsDate(dteReturn) Then
                    ' Filing on or before the due date gives index 0, and filing after it gives
                    ' index 1. A return filed exactly on the due date gets index 0.
                    If CDate(dte) >= CDate(dteReturn) Then
                        cboReturnCode.SelectedIndex = 0
                    Else
                        cboReturnCode.SelectedIndex = 1
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes rows into sprIncChargebleIT3_Sheet1 starting at row 0, with i as the next free row.
    ''' Columns are description, rate, income, tax and LTCG amount.
    ''' </summary>
    Private Sub FillTaxDetails()
        Dim strDesc As String
        Dim i As Int16 = 0
        Dim LTCG10 As Double
        Dim LTCG20 As Double
        Dim LTCG112A As Double
        Dim dblTotCHargeableAmt As Double
        Dim dblTotHouseLProp As Double

        '******** Add LTCG to SI ******
        strsql = "select Desctiption,LTCG from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        ' When several rows share a description, the last one read wins. Descriptions other than
        ' the three listed are ignored.
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        With dt1
            For intM = 0 To dt1.Rows.Count - 1
                If dt1.Rows(intM).Item("Desctiption").ToString = "LTCG10" Then
                    LTCG10 = Val(dt1.Rows(intM).Item("LTCG").ToString)
                ElseIf dt1.Rows(intM).Item("Desctiption").ToString = "LTCG20" Then
                    LTCG20 = Val(dt1.Rows(intM).Item("LTCG").ToString)
                ElseIf dt1.Rows(intM).Item("Desctiption").ToString = "LTCG112A" Then
                    LTCG112A = Val(dt1.Rows(intM).Item("LTCG").ToString)
                End If
            Next
        End With

        ' Sums fixed cells of the LTCG grid. Column 4 of rows 25, 59 and 95 gives the chargeable
        ' total, and rows 40 and 74 give the total used as dblTotHouseLProp.
        dblTotCHargeableAmt = Val(sprLTCG_Sheet1.Cells(25, 4).Value) + Val(sprLTCG_Sheet1.Cells(59, 4).Value) + Val(sprLTCG_Sheet1.Cells(95, 4).Value)
        dblTotHouseLProp = Val(sprLTCG_Sheet1.Cells(40, 4).Value) + Val(sprLTCG_Sheet1.Cells(74, 4).Value)

        ' This optional first row is written only when both dblTotHouseLProp and set-off cell
        ' (9,5) are positive. Its income is the smaller of the two; for example, 300 and 200 give
        ' 200.
        If dblTotHouseLProp > 0 And Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value) > 0 Then
            ' The grid grows whenever i reaches its last row, so one spare row always stays below
            ' the row being written.
            If i >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then
                sprIncChargebleIT3_Sheet1.RowCount += 1
            End If
            If cboResStatus.Text = "Non-Resident" Then
                sprIncChargebleIT3_Sheet1.Cells(i, 0).Value = "5ADiiiP"
            Else
                sprIncChargebleIT3_Sheet1.Cells(i, 0).Value = "2A"
            End If
            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.1
            If dblTotHouseLProp >= Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value) Then
                sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value)
            Else
                sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = dblTotHouseLProp
            End If
            ' Math.Round uses banker's rounding by default, so an exact half goes to the even
            ' whole number. For example, 25 × 0.1 = 2.5 becomes 2. Without LTCG112A, column 4
            ' copies this row's income.
            If LTCG112A > 0 Then
                sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = Math.Round(LTCG112A * 0.1)
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = LTCG112A
            Else
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)
            End If
            i = i + 1
        End If

        ' This row is always written and i always advances, even when LTCG10 is zero.
        If i >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then
            sprIncChargebleIT3_Sheet1.RowCount += 1
        End If
        If cboResStatus.Text = "Non-Resident" Then
            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112(1)(c)(iii)(Long term capital gains on transfer of unlisted securities in the case of non-residents)"
        Else
            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 proviso Long term capital gains (without indexing)"
        End If
        sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.1
        ' Income is the full set-off cell (9,5) unless dblTotHouseLProp is positive. In that case
        ' it becomes 0 when cell (9,5) does not exceed dblTotHouseLProp, and otherwise stays the
        ' full cell value, not the difference. For example, 150 against 200 gives 0, while 500
        ' against 200 gives 500.
        If dblTotHouseLProp <= 0 Then
            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value)
        Else
            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = IIf((Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value) - dblTotHouseLProp) <= 0, 0, Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value))
        End If
        If LTCG10 > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = Math.Round(LTCG10 * 0.1)
            sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = LTCG10
        End If
        i = i + 1

        ' The 20% row appears only when set-off cell (10,5) is positive, and its tax comes from
        ' LTCG20 rather than from the income column.
        If Val(sprSetoffBfLosses_Sheet1.Cells(10, 5).Value) > 0 Then
            If i >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then
                sprIncChargebleIT3_Sheet1.RowCount += 1
            End If
            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 Long term capital gains (with indexing)"
            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(10, 5).Value)
            If LTCG20 > 0 Then
                sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = Math.Round(LTCG20 * 0.2)
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = LTCG20
            End If
            i = i + 1
        End If

        ' Each recognised description adds one row, but only when its stored Tax is positive. The
        ' row's tax is its income times the rate, rounded, not the stored Tax. For example, income
        ' 1000 at 0.3 gives 300.
        strsql = "select Description,Income,Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        With dt1
            For intM = 0 To dt1.Rows.Count - 1
                strDesc = dt1.Rows(intM).Item("Description").ToString
                ' Descriptions are matched exactly, including case and spacing. Any other
                ' description adds no row.
                Select Case strDesc
                    Case "STCG Taxable@15%"
                        If Val(dt1.Rows(intM).Item("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111A (STCG on shares where STT paid)"
                            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.15
                            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = Val(dt1.Rows(intM).Item("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = Math.Round((Val(dt1.Rows(intM).Item("Income").ToString) * 0.15))
                            i = i + 1
                        End If
                    Case "Winning Receipts"
                        If Val(dt1.Rows(intM).Item("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.3
                            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = Val(dt1.Rows(intM).Item("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = Math.Round(Val(dt1.Rows(intM).Item("Income").ToString) * 0.3)
                            i = i + 1
                        End If

                    Case "Dividend u/s 115BBDA"
                        If Val(dt1.Rows(intM).Item("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115BBDA -Dividend income from domestic company"
                            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.1
                            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = Val(dt1.Rows(intM).Item("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = Math.Round(Val(dt1.Rows(intM).Item("Income").ToString) * 0.1)
                            i = i + 1
                        End If

                    Case "Deemed Income u/s 115BBE"
                        If Val(dt1.Rows(intM).Item("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115BBE - Tax on income referred to in sections 68 or 69 or 69A or 69B or 69C or 69D"
                            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.6
                            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = Val(dt1.Rows(intM).Item("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = Math.Round(Val(dt1.Rows(intM).Item("Income").ToString) * 0.6)
                            i = i + 1
                        End If

                    Case "Income u/s 115BBF"
                        If Val(dt1.Rows(intM).Item("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115BBF -Tax on income from patent"
                            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.1
                            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = Val(dt1.Rows(intM).Item("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = Math.Round(Val(dt1.Rows(intM).Item("Income").ToString) * 0.1)
                            i = i + 1
                        End If

                    Case "Carbon Credits u/s 115BBG"
                        If Val(dt1.Rows(intM).Item("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115BBG -Tax on income from transfer of carbon credits"
                            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.1
                            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = Val(dt1.Rows(intM).Item("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = Math.Round(Val(dt1.Rows(intM).Item("Income").ToString) * 0.1)
                            i = i + 1
                        End If

                    Case "Investment Income u/s 115E(a)"
                        If Val(dt1.Rows(intM).Item("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "115E(a) - Investment income"
                            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.2
                            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = Val(dt1.Rows(intM).Item("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = Math.Round(Val(dt1.Rows(intM).Item("Income").ToString) * 0.2)
                            i = i + 1
                        End If
                    Case "u/s 115A(1)(b)(A)"
                        If Val(dt1.Rows(intM).Item("Tax").ToString) > 0 Then
                            sprIncChargebleIT3_Sheet1.Cells(i, 0).Value = "5A1bA"
                            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.1
                            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = Val(dt1.Rows(intM).Item("Income").ToString)
                            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = Math.Round(Val(dt1.Rows(intM).Item("Income").ToString) * 0.1)
                            i = i + 1
                        End If
                End Select
            Next

            ' The totals are cleared first so that Val starts from 0. Both sums then run over the
            ' non-empty rows, reusing i as the loop counter.
            txtSchdSITotal.Text = ""
            txtSITAXTotal.Text = ""
            For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
                txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)
                txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)
            Next

        End With

        ' The tax summary is filled only when dtTaxDetails has a row, and only its first row is
        ' read.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim ti As Double
            Dim ri As Double
            ti = Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString)
            ri = Val(dtTaxDetails.Rows(0).Item("RegularTax").ToString)
            ' When TaxOnTotalIncome does not exceed RegularTax, RegularTax is shown and the rebate
            ' box gets AgricultureTax. Otherwise TaxOnTotalIncome is shown and the rebate box
            ' keeps its earlier text.
            If ti <= ri Then
                txtNormalRateTax.Text = ri
                txtRebate.Text = Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString)
            Else
                txtNormalRateTax.Text = ti
            End If

            ' A zero rebate replaces the normal-rate tax with the Tax stored against the 'Regular
            ' Income' row. It is read as one scalar from whichever database blnIsMySql selects,
            ' and the same named parameters are used for both providers.
            If Val(txtRebate.Text) = 0 Then
                strsql = "select Tax from TaxDetailsOther where AssesseeNo=@AssesseeNo and AY=@AY and Description='Regular Income'"
                ' The shared connection is opened only if it is not already open, and it is left
                ' open afterwards.
                If Not blnIsMySql Then
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cmNew As New SqlClient.SqlCommand(strsql, cnTPIT)
                    cmNew.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    cmNew.Parameters.AddWithValue("@AY", strAY)
                    txtNormalRateTax.Text = Val(cmNew.ExecuteScalar)
                Else
                    Dim cmdMySQL As New MySql.Data.MySqlClient.MySqlCommand
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    cmdMySQL = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmdMySQL.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    cmdMySQL.Parameters.AddWithValue("@AY", strAY)
                    txtNormalRateTax.Text = Val(cmdMySQL.ExecuteScalar)
                End If

            End If

            ' These amounts are copied straight from the summary row, with Val turning empty or
            ' non-numeric fields into 0.
            txtTaxPaid115JD.Text = Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString)
            txtSurcharge.Text = Val(dtTaxDetails.Rows(0).Item("SurCharge").ToString)
            txtAdvTaxPaid.Text = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)
            txtSATaxPaid.Text = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString)
            ' The self-assessment box shows SAPaid plus TaxPaidBeforeSA. For example, 5000 and
            ' 1200 give 6200.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString)

            txtGrossAgri.Text = Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString)
            txtExpenditureIncome.Text = Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString)
            txtUnabsorbedAgriIncome.Text = Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString)

            ' Relief rows are loaded only when the summary's Relief total is positive. Sections
            ' 89, 90 and 91 each fill their own box, a later row for the same section overwrites
            ' an earlier one, and other sections are ignored.
            If Val(dtTaxDetails.Rows(0).Item("Relief").ToString) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                With dt1
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM).Item("Section").ToString = "89" Then
                            txtRelief89.Text = Val(dt1.Rows(intM).Item("Amount").ToString)
                        ElseIf dt1.Rows(intM).Item("Section").ToString = "90" Then
                            txtRelief90.Text = Val(dt1.Rows(intM).Item("Amount").ToString)
                        ElseIf dt1.Rows(intM).Item("Section").ToString = "91" Then
                            txtRelief91.Text = Val(dt1.Rows(intM).Item("Amount").ToString)
                        End If
                    Next
                End With
            End If
        End If
    End Sub
End Class
