' Fills the form's special-income grid and tax summary boxes from stored tax tables for the
' assessee in intAssesseeNo and the year in strAY. Capital-gain figures are read from
' TaxLTCGDetails and TaxDetailsOther, and each is written as a rate row into
' sprIncChargebleIT3_Sheet1. The grid's income and tax columns are then summed into the totals
' boxes. After that, figures are copied from the already-loaded dtTaxDetails, with a fallback
' query for normal-rate tax and a lookup of relief amounts by section. The shared fields strsql
' and dt1 are overwritten by each query, so their earlier contents do not survive this call.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub FillTaxDetails()
        Dim intRowCnt As Int16 = 0

        '----Loading LTCG taxable @ 10 % as per section 112----

        strsql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        Dim dblLTCG10ProVisoListed As Double, dblLTCG20Securities As Double
        If dt1.Rows.Count > 0 Then
            ' Rows are picked by position, not by value: the first TaxLTCGDetails row feeds the
            ' 10% figure, the second feeds the 20% figure, and any later rows are ignored.
            intRowCnt = 1
            For intM = 0 To dt1.Rows.Count - 1
                If Val(dt1.Rows(intM)("LTCG").ToString) > 0 Then
                    If intRowCnt = 1 Then
                        dblLTCG10ProVisoListed = Val(dt1.Rows(intM)("LTCG").ToString)
                    Else
                        If intRowCnt = 2 Then
                            dblLTCG20Securities = Val(dt1.Rows(intM)("LTCG").ToString)
                        End If
                    End If
                End If
                ' The counter advances even when LTCG is zero or less. A zero first row therefore
                ' leaves the 10% figure at 0 while the second row still goes to 20%.
                intRowCnt = intRowCnt + 1
            Next
        End If

        '-----End LTCG----
        '-----Loading STCG-----
        strsql = "select Income,Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='STCG Taxable@15%'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        Dim dblSTCGIncome As Double, dblSTCGTax As Double
        If dt1.Rows.Count > 0 Then
            ' Income and tax are taken together, and only when the stored tax is positive.
            ' Otherwise both stay 0 and no STCG row is written.
            If Val(dt1.Rows(0)("Tax").ToString) > 0 Then
                dblSTCGIncome = Val(dt1.Rows(0)("Income").ToString)
                dblSTCGTax = Val(dt1.Rows(0)("Tax").ToString)
            End If
        End If
        ' From here on, intRowCnt is the grid row to write next, starting at the top.
        intRowCnt = 0

        '-----End STCG----

        '----Loading Long Term Capital Gain Income @10 %(Listed Shares)----
        If dblLTCG10ProVisoListed > 0 Then
            ' Adds a row when the write position reaches the sheet's last row, so one spare row
            ' stays below the data.
            If intRowCnt >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then
                sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            End If

            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 2).Text = dblLTCG10ProVisoListed
            ' The tax column is recomputed from the gain, e.g. 150000 * 0.1 = 15000.
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 3).Text = (dblLTCG10ProVisoListed * 0.1)

            intRowCnt = intRowCnt + 1
        End If
        '----Loading long term capital gain income @ 20%----
        If dblLTCG20Securities > 0 Then
            If intRowCnt >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then
                sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            End If
            ' This row is added on every pass through this branch, on top of any row added by the
            ' check above.
            sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 0).Text = "112 (LTCG on others)"
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 2).Text = dblLTCG20Securities
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 3).Text = (dblLTCG20Securities * 0.2)
            intRowCnt = intRowCnt + 1
        End If
        '----Loading STCG @ 15%-----
        If dblSTCGTax > 0 Then
            If intRowCnt >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then
                sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            End If
            sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 0).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 1).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 2).Text = dblSTCGIncome
            ' Tax is recomputed as income times 15% rather than using the stored STCG tax, e.g.
            ' 200000 gives 30000.
            sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 3).Text = (dblSTCGIncome * 0.15)
            intRowCnt = intRowCnt + 1
        End If
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        ' Both totals start empty, which Val reads as 0. The loop reuses intRowCnt and adds
        ' columns 2 and 3 of every non-empty row.
        For intRowCnt = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(intRowCnt, 3).Value)
        Next
        '---End Special Income Chargeable (Schedule SI)-----
        If dtTaxDetails.Rows.Count > 0 Then
            Dim dblTaxOnTotalIncome As Double, dblRegularTax As Double
            ' A DBNull column becomes an empty string through ToString, and Val turns that into 0,
            ' so missing values end up as 0.
            dblTaxOnTotalIncome = IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString))
            dblRegularTax = IIf(IsDBNull(dtTaxDetails.Rows(0)("RegularTax").ToString), 0, Val(dtTaxDetails.Rows(0)("RegularTax").ToString))
            ' The larger of the two tax figures is shown. The agriculture-based rebate is filled
            ' only when regular tax is the larger or equal one; otherwise txtRebate keeps whatever
            ' it held before.
            If dblTaxOnTotalIncome <= dblRegularTax Then
                txtNormalRateTax.Text = dblRegularTax
                txtRebate.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AgricultureTax").ToString), 0, Val(dtTaxDetails.Rows(0)("AgricultureTax").ToString))
            Else
                txtNormalRateTax.Text = dblTaxOnTotalIncome
            End If
            ' When the rebate box reads 0, the normal-rate tax is replaced by the Tax of the
            ' 'Regular Income' row. Both branches run the same query; the MySQL one passes the
            ' value through a string before storing it as a Double.
            If Val(txtRebate.Text) = 0 Then
                If blnIsMySql = False Then
                    Dim dblNormalTaxNew As Double = 0
                    strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='Regular Income'"
                    dblNormalTaxNew = Val(Getsqlvalue(strsql, Nothing))
                    txtNormalRateTax.Text = dblNormalTaxNew
                Else
                    Dim dblNormalTaxNew As Double = 0
                    strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='Regular Income'"
                    dblNormalTaxNew = Val(Getsqlvalue(strsql, Nothing)).ToString
                    txtNormalRateTax.Text = dblNormalTaxNew
                End If
            End If
            txtTaxPaid115JD.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxCredit").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxCredit").ToString))
            ' Surcharge is copied only above a gross total income of 10000100. Below that, the box
            ' keeps its previous text.
            If Val(txtGrossTotalIncome.Text) > 10000100 Then
                txtSurcharge.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("SurCharge").ToString), 0, Val(dtTaxDetails.Rows(0)("SurCharge").ToString))
            End If
            txtAdvTaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString), 0, Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString))
            txtSATaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("SAPaid").ToString), 0, Val(dtTaxDetails.Rows(0)("SAPaid").ToString))
            ' The self-assessment box ends up as SAPaid plus TaxPaidBeforeSA, e.g. 5000 + 2000 =
            ' 7000.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString))
            txtGrossAgri.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AgriReceipts").ToString), 0, Val(dtTaxDetails.Rows(0)("AgriReceipts").ToString))
            txtExpenditureIncome.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AgriExpenses").ToString), 0, Val(dtTaxDetails.Rows(0)("AgriExpenses").ToString))
            txtTotalDedcuctionAllowable.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString), 0, Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString))
            ' ReliefDetails is read only when the stored Relief is positive. Rows are matched on
            ' the section text "89", "90" or "91", and other sections are skipped. A later row for
            ' the same section overwrites an earlier one.
            If Val(dtTaxDetails.Rows(0)("Relief").ToString) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM)("Section").ToString = "89" Then
                            ' Here IsDBNull tests the raw field, so a null Amount shows as 0.
                            txtRelief89.Text = IIf(IsDBNull(dt1.Rows(intM)("Amount")), 0, dt1.Rows(intM)("Amount").ToString)
                        Else
                            If dt1.Rows(intM)("Section").ToString = "90" Then
                                txtRelief90.Text = IIf(IsDBNull(dt1.Rows(intM)("Amount")), 0, dt1.Rows(intM)("Amount").ToString)
                            Else
                                If dt1.Rows(intM)("Section").ToString = "91" Then
                                    txtRelief91.Text = IIf(IsDBNull(dt1.Rows(intM)("Amount")), 0, dt1.Rows(intM)("Amount").ToString)
                                End If
                            End If
                        End If
                    Next
                End If
            End If

        End If

    End Sub


End Class
