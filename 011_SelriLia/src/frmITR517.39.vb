' Fills the form's special-rate income schedule, its tax summary boxes, its interest boxes and its
' return code for the current assessee (intAssesseeNo) and assessment year (strAY). FillTaxDetails
' reads capital-gain amounts from TaxLTCGDetails and special-rate incomes from TaxDetailsOther. It
' writes one sheet row for each positive amount, with that amount's rate and tax, then totals the
' sheet into two text boxes. It then copies figures from the first row of dtTaxDetails into the
' summary boxes, so dtTaxDetails must be loaded before it runs. FillInterestDetails picks a user
' or system interest value for each section and sets the return code by comparing the due date
' with the filing date.
Option Strict Off
Option Explicit On

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared result table for FillTaxDetails. Each query replaces it with a new table, so it holds
    ''' only the most recent result.
    ''' </summary>
    Dim dt1 As DataTable

    ''' <summary>
    ''' Gathers amounts into locals first and writes sheet rows afterwards. This lets the rows come
    ''' out in a fixed order (LTCG10, LTCG20, 111A, 115BBDA, 115BBE, 115BBF) whatever order the
    ''' database returns.
    ''' </summary>
    Private Sub FillTaxDetails()
        Dim dblLTCG10 As Double
        Dim dblLTCG20 As Double
        Dim dblSTCG111A As Double
        ' intRow is the next sheet row to write. Because it only advances when a row is written, a
        ' zero amount leaves no gap in the sheet.
        Dim i, intRow As Short
        Dim dblSTTAX111A As Double
        Dim dblOS115BBDAIncome As Double
        Dim dblOS115BBDATAX As Double
        Dim dblOS115BBE As Double
        Dim dblOS115BBF As Double
        Dim dblRegularTax As Double
        Dim dblTaxPayableTotal As Double
        Dim dblLTCGTax As Double

        Dim SpreadSheet As FarPoint.Win.Spread.SheetView
        intRow = 0

        ' Only descriptions exactly equal to LTCG10 or LTCG20 are kept. If either appears more
        ' than once, the last row wins because each match overwrites the local. Val turns empty or
        ' non-numeric text into 0.
        strsql = "select Desctiption,LTCG from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            With dt1
                For intM = 0 To dt1.Rows.Count - 1
                    If dt1.Rows(intM).Item("Desctiption").ToString = "LTCG10" Then
                        dblLTCG10 = Val(dt1.Rows(intM).Item("LTCG").ToString)
                    ElseIf dt1.Rows(intM).Item("Desctiption").ToString = "LTCG20" Then
                        dblLTCG20 = Val(dt1.Rows(intM).Item("LTCG").ToString)
                    End If
                Next
            End With
        End If

        strsql = "select Income,Tax,Description from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            With dt1
                For intM = 0 To dt1.Rows.Count - 1
                    ' Descriptions must match exactly, including spacing and case, and any other
                    ' description is ignored. For 115BBE and 115BBF only the income is read,
                    ' because their tax is recomputed from the rate below.
                    Select Case dt1.Rows(intM).Item("Description").ToString()
                        Case "STCG Taxable@15%"
                            dblSTCG111A = Val(dt1.Rows(intM).Item("Income").ToString)
                            dblSTTAX111A = Val(dt1.Rows(intM).Item("Tax").ToString)
                        Case "Dividend u/s 115BBDA"
                            dblOS115BBDAIncome = Val(dt1.Rows(intM).Item("Income").ToString)
                            dblOS115BBDATAX = Val(dt1.Rows(intM).Item("Tax").ToString)
                        Case "Deemed Income u/s 115BBE"
                            dblOS115BBE = Val(dt1.Rows(intM).Item("Income").ToString)
                        Case "Income u/s 115BBF"
                            dblOS115BBF = Val(dt1.Rows(intM).Item("Income").ToString)
                    End Select
                Next
            End With
        End If

        intRow = 0


        ' A row is added only when the amount is positive. When intRow reaches the sheet's last
        ' row, the sheet grows by one row first, so writing at intRow stays in range. Example:
        ' LTCG10 of 100000 gives rate 0.1 and tax 10000 in column 3.
        If dblLTCG10 > 0 Then
            If intRow >= (sprIncChargebleIT3_Sheet1.RowCount - 1) Then
                SpreadSheet = sprIncChargebleIT3_Sheet1
                SpreadSheet.RowCount = SpreadSheet.RowCount + 1
            End If
            sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = dblLTCG10
            ' This tax is not rounded, unlike the Math.Round used for the 115BB rows. For example,
            ' 12345 shows a tax of 1234.5.
            sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Text = dblLTCG10 * 0.1
            intRow = intRow + 1
        End If

        If dblLTCG20 > 0 Then
            If intRow >= (sprIncChargebleIT3_Sheet1.RowCount - 1) Then
                SpreadSheet = sprIncChargebleIT3_Sheet1
                SpreadSheet.RowCount = SpreadSheet.RowCount + 1
            End If
            SpreadSheet = sprIncChargebleIT3_Sheet1
            SpreadSheet.RowCount = SpreadSheet.RowCount + 1
            sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = "112 (LTCG on others)"
            sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = dblLTCG20
            sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Text = dblLTCG20 * 0.2
            intRow = intRow + 1
        End If


        ' The test uses the stored 111A tax, but the written tax is recomputed as income times
        ' 0.15. The stored tax therefore only decides whether the row appears.
        If dblSTTAX111A > 0 Then
            If intRow >= (sprIncChargebleIT3_Sheet1.RowCount - 1) Then
                SpreadSheet = sprIncChargebleIT3_Sheet1
                SpreadSheet.RowCount = SpreadSheet.RowCount + 1
            End If
            SpreadSheet = sprIncChargebleIT3_Sheet1
            SpreadSheet.RowCount = SpreadSheet.RowCount + 1
            sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = dblSTCG111A
            sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Text = dblSTCG111A * 0.15
            intRow = intRow + 1
        End If

        If dblOS115BBDATAX > 0 Then  '115 BBDA
            sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = "115BBDA -Dividend income from domestic company"
            sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = dblOS115BBDAIncome
            ' Math.Round with no mode uses banker's rounding, so an income of 125 gives 12.5,
            ' which rounds to 12.
            sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Text = Math.Round(dblOS115BBDAIncome * 0.1)
            intRow = intRow + 1
        End If

        If dblOS115BBE > 0 Then
            If intRow >= (sprIncChargebleIT3_Sheet1.RowCount - 1) Then
                SpreadSheet = sprIncChargebleIT3_Sheet1
                SpreadSheet.RowCount = SpreadSheet.RowCount + 1
            End If

            sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = "115BBE - Tax on income referred to in sections 68 or 69 or 69A or 69B or 69C or 69D"
            sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Text = 0.6
            sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = dblOS115BBE
            ' Example: an income of 10000 at rate 0.6 gives a rounded tax of 6000.
            sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Text = Math.Round(dblOS115BBE * 0.6)
            intRow = intRow + 1
        End If

        If dblOS115BBF > 0 Then
            If intRow >= (sprIncChargebleIT3_Sheet1.RowCount - 1) Then
                SpreadSheet = sprIncChargebleIT3_Sheet1
                SpreadSheet.RowCount = SpreadSheet.RowCount + 1
            End If
            sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = "115BBF -Tax on income from patent"
            sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = dblOS115BBF
            sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Text = Math.Round(dblOS115BBF * 0.1)
            intRow = intRow + 1
        End If

        ' The boxes are cleared so that Val starts the running sums below at 0.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""

        ' Sums column 2 (income) and column 3 (tax) over every row up to the last non-empty one.
        ' The totals are stored back as text after each step.
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)
        Next

        ' The summary boxes take values only from the first row of dtTaxDetails. If the table is
        ' empty, none of them change.
        If dtTaxDetails.Rows.Count > 0 Then
            dblTaxPayableTotal = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString))
            dblRegularTax = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("RegularTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("RegularTax").ToString))
            dblLTCGTax = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("LTCGTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString))

            ' The normal-rate tax is shown only when the total tax plus LTCG tax is positive. If
            ' the total is at most the regular tax, the regular tax is shown and the rebate is
            ' filled from AgricultureTax; otherwise the total is shown. Example: a total of 50000
            ' with a regular tax of 60000 shows 60000.
            If dblTaxPayableTotal + dblLTCGTax > 0 Then
                If dblTaxPayableTotal <= dblRegularTax Then
                    txtNormalRateTax.Text = dblRegularTax
                    txtRebate.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString))
                Else
                    txtNormalRateTax.Text = dblTaxPayableTotal
                End If
            End If

            ' When the rebate is zero, the normal-rate tax set above is replaced by the Tax of the
            ' 'Regular Income' row in TaxDetailsOther. Both branches run the same query.
            If Val(txtRebate.Text) = 0 Then
                If blnIsMySql = False Then
                    Dim dblRegularTax1 As Double
                    dblRegularTax1 = 0
                    strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='Regular Income'"
                    dblRegularTax1 = Val(Getsqlvalue(strsql, Nothing))
                    txtNormalRateTax.Text = dblRegularTax1
                Else
                    Dim dblRegularTax1 As Double
                    dblRegularTax1 = 0
                    strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='Regular Income'"
                    dblRegularTax1 = Val(Getsqlvalue(strsql, Nothing)).ToString
                    txtNormalRateTax.Text = dblRegularTax1
                End If
            End If

            ' The 25% figure is applied to 60% of the amount in the txtOS115BBE text box, not to
            ' dblOS115BBE. Example: 10000 gives 6000, then 1500.
            txtSur25.Text = Math.Round(Val(txtOS115BBE.Text) * 0.6 * 0.25)
            ' Surcharge is copied only when the tax-payable box already holds a positive value.
            ' Otherwise the box keeps whatever it had.
            If Val(txtTaxPayableOnTotalIncome.Text) > 0 Then
                txtSurcharge.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SurCharge").ToString), 0, Val(dtTaxDetails.Rows(0).Item("SurCharge").ToString))
            End If
            txtAdvTaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString))
            txtSATaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SAPaid").ToString), 0, Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString))
            ' Self-assessment paid is SAPaid plus TaxPaidBeforeSA. For example, 2000 and 500 show
            ' 2500.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString))
            txtGrossAgri.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString))
            txtExpenditureIncome.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString))
            ' Relief rows are loaded only when the Relief total is positive. Section 90 and
            ' section 91 amounts go to separate boxes, other sections are ignored, and a repeated
            ' section keeps its last amount.
            If Val(dtTaxDetails.Rows(0).Item("Relief").ToString) > 0 Then
                strsql = "Select Section,Amount from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    With dt1
                        For intM = 0 To dt1.Rows.Count - 1
                            If dt1.Rows(intM).Item("Section").ToString = "90" Then
                                txtRelief90.Text = Val(dt1.Rows(intM).Item("Amount").ToString)
                            ElseIf dt1.Rows(intM).Item("Section").ToString = "91" Then
                                txtRelief91.Text = Val(dt1.Rows(intM).Item("Amount").ToString)
                            End If
                        Next
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the first InterestDetails row for the assessee and year. If no row exists, nothing
    ''' changes.
    ''' </summary>
    Private Sub FillInterestDetails()

        Dim dtInterestdetails As New DataTable
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dtInterestdetails = GetTable(strsql)
        If dtInterestdetails.Rows.Count > 0 Then
            ' For each of 234A, 234B and 234C, a Tic value of 1 or more selects the user-entered
            ' amount; otherwise the system-computed amount is used. The text is copied as-is,
            ' without Val.
            If Val(dtInterestdetails.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dtInterestdetails.Rows(0).Item("Int234AUser").ToString
            Else
                txtInt234A.Text = dtInterestdetails.Rows(0).Item("Int234ASystem").ToString
            End If

            If Val(dtInterestdetails.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dtInterestdetails.Rows(0).Item("Int234BUser").ToString
            Else
                txtInt234B.Text = dtInterestdetails.Rows(0).Item("Int234BSystem").ToString
            End If

            If Val(dtInterestdetails.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dtInterestdetails.Rows(0).Item("Int234CUser").ToString
            Else
                txtInt234C.Text = dtInterestdetails.Rows(0).Item("Int234CSystem").ToString
            End If
            ' This local dt1 is a string and hides the form's dt1 table within this method.
            Dim dt, dt1 As String
            dt = dtInterestdetails.Rows(0).Item("DueDate").ToString
            dt1 = dtInterestdetails.Rows(0).Item("ReturnFileOn").ToString

            ' The code changes only for Original returns where both values parse as dates. Filing
            ' on or before the due date selects index 0, and filing later selects index 1; in all
            ' other cases the combo keeps its current selection.
            If cboReturnType.Text = "Original" Then
                If IsDate(dt) And IsDate(dt1) Then
                    If CDate(dt) >= CDate(dt1) Then
                        cboReturnCode.SelectedIndex = 0 'Before Due Date
                    Else
                        cboReturnCode.SelectedIndex = 1 'After Due Date
                    End If
                End If
            End If

        End If
    End Sub

End Class
