' Loads saved tax figures for the current assessee and assessment year into this form's schedule
' controls. PANStatus turns a status label into a fixed code string. FillTaxDetails reads
' capital-gain and tax summary rows into the special-rate grid and the tax, payment and relief
' boxes. FillInterestDetails reads interest amounts and picks a return code from the due and
' filing dates. Both fill methods take their keys from the form fields intAssesseeNo and strAY and
' reuse the shared strsql and dt1. FillTaxDetails also reads dtTaxDetails, so that table has to be
' filled before it is called.
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread
Imports System.Math

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' There is no Case Else, so any label not listed leaves the return value unset and the
    ''' function returns Nothing. "BOI" and "AOP" both map to "AOP_BOI".
    ''' </summary>
    Private Function PANStatus(ByVal strPANStatus As String) As String
        Select Case strPANStatus
            Case "Individual"
                PANStatus = "INDIVIDUAL"
            Case "HUF"
                PANStatus = "HUF"
            Case "Firm"
                PANStatus = "FIRM"
            Case "Limited Liability Firm"
                PANStatus = "LLP"
            Case "Private Company"
                PANStatus = "DOMESTIC_COMPANY"
            Case "Foreign Company"
                PANStatus = "FOREIGN_COMPANY"
            Case "Co-operative Society"
                PANStatus = "CO_OPERATIVE_SOCIETY"
            Case "Local Authority"
                PANStatus = "LOCAL_AUTHORITY"
            Case "AOP(Trust)"
                PANStatus = "TRUST"
            Case "BOI"
                PANStatus = "AOP_BOI"
            Case "AOP"
                PANStatus = "AOP_BOI"
            Case "Artificial Juridical Person"
                PANStatus = "ANY_OTHER_AJP"
        End Select
    End Function

    ''' <summary>
    ''' Fills the special-rate income grid with up to three rows: LTCG at 10%, LTCG at 20% and STCG
    ''' at 15%. It then totals the grid into the two total boxes and copies the tax, surcharge,
    ''' payment, agriculture and relief figures from dtTaxDetails and ReliefDetails.
    ''' </summary>
    Private Sub FillTaxDetails()
        Dim intLTCGCount As Short
        Dim dblIncomeTax As Double, dblRegularTax As Double, dblRebate As Double
        Dim sprSISheet1 As FarPoint.Win.Spread.SheetView
        Dim dblLTCG10, dblLTCG20, dblSTCG15, STaxableIncome, STax As Double
        Dim intRow As Short

        intLTCGCount = 0
        strsql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        Dim dblLTCG1, dblLTCG2 As Double
        If dt1.Rows.Count > 0 Then
            ' intLTCGCount counts row positions, not positive gains. The first row can only fill
            ' dblLTCG1 and the second only dblLTCG2, and rows past the second are ignored. For
            ' example, LTCG rows of 0 and 5000 leave dblLTCG1 at 0 and set dblLTCG2 to 5000.
            intLTCGCount = 1

            For intM = 0 To dt1.Rows.Count - 1
                If Val(dt1.Rows(intM).Item("LTCG").ToString) > 0 Then
                    If intLTCGCount = 1 Then
                        dblLTCG1 = Val(dt1.Rows(intM).Item("LTCG").ToString)
                    ElseIf intLTCGCount = 2 Then
                        dblLTCG2 = Val(dt1.Rows(intM).Item("LTCG").ToString)
                    End If
                End If
                intLTCGCount = intLTCGCount + 1
            Next
        End If

        ' Only the first matching row is read. Income is taken only when its Tax is above zero, so
        ' a row with zero tax adds no 111A line.
        strsql = "select Income,Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='STCG Taxable@15%'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            If Val(dt1.Rows(0).Item("Tax").ToString) > 0 Then
                STaxableIncome = Val(dt1.Rows(0).Item("Income").ToString)
                STax = Val(dt1.Rows(0).Item("Tax").ToString)
            End If
        End If

        ' Rows are written from the top in a fixed order: 10%, then 20%, then 15%. Grid rows below
        ' the last one written are not cleared here.
        intRow = 0
        If dblLTCG1 > 0 Then
            ' Adds a row when intRow reaches the grid's last row, so a spare row stays below the
            ' one being written.
            If intRow >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = dblLTCG1
            ' Tax is worked out here rather than read from the table. A gain of 50000 gives 5000.
            sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Text = dblLTCG1 * 0.1
            intRow = intRow + 1
        End If
        If dblLTCG2 > 0 Then
            If intRow >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            ' This adds one more row on every pass, on top of the conditional growth on the line
            ' above.
            sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = "112 (LTCG on others)"
            sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = dblLTCG2
            sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Text = dblLTCG2 * 0.2
            intRow = intRow + 1
        End If
        If STax > 0 Then
            If intRow >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = STaxableIncome
            ' The cell uses 15% of the stored income, not the stored STax. For example, 200000
            ' gives 30000.
            sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Text = STaxableIncome * 0.15
            intRow = intRow + 1
        End If

        ' The boxes are cleared first so that Val starts each sum from 0. The loop then adds
        ' columns 2 and 3 over every non-empty grid row, including rows left from an earlier fill.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For intRow = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Value)
        Next

        If dtTaxDetails.Rows.Count > 0 Then
            ' ToString turns a DBNull value into an empty string, so each of these values in
            ' practice comes from Val, which gives 0 for it.
            dblIncomeTax = IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString))
            dblRegularTax = IIf(IsDBNull(dtTaxDetails.Rows(0)("RegularTax").ToString), 0, Val(dtTaxDetails.Rows(0)("RegularTax").ToString))
            dblRebate = IIf(IsDBNull(dtTaxDetails.Rows(0)("LTCGTax").ToString), 0, Val(dtTaxDetails.Rows(0)("LTCGTax").ToString))

            ' When there is any tax, the larger of TaxOnTotalIncome and RegularTax goes to the
            ' normal-rate box. The rebate is filled from AgricultureTax only in the RegularTax
            ' case. For example, 40000 against 45000 shows 45000 and sets the rebate.
            If dblIncomeTax + dblRebate > 0 Then
                If dblIncomeTax <= dblRegularTax Then
                    txtNormalRateTax.Text = dblRegularTax
                    txtRebate.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AgricultureTax").ToString), 0, Val(dtTaxDetails.Rows(0)("AgricultureTax").ToString))
                Else
                    txtNormalRateTax.Text = dblIncomeTax
                End If
            End If

            ' A zero or empty rebate means the normal-rate box is overwritten with the Tax of the
            ' "Regular Income" row. This replaces whatever the block above chose. Both branches
            ' run the same query.
            If Val(txtRebate.Text) = 0 Then
                If blnIsMySql = False Then
                    Dim dblregtax As Double = 0
                    strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='Regular Income'"
                    dblregtax = Val(Connect.Getsqlvalue(strsql, Nothing))
                    txtNormalRateTax.Text = dblregtax
                Else
                    Dim strresult As Double = 0
                    strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='Regular Income'"
                    strresult = Val(Connect.Getsqlvalue(strsql, Nothing)).ToString
                    txtNormalRateTax.Text = strresult
                End If
            End If
            txtSurcharge.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("SurCharge").ToString), 0, Val(dtTaxDetails.Rows(0)("SurCharge").ToString))
            txtAdvTaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString), 0, Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString))
            txtSATaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("SAPaid").ToString), 0, Val(dtTaxDetails.Rows(0)("SAPaid").ToString))
            ' Self-assessment tax shown is SAPaid plus TaxPaidBeforeSA. For example, 3000 and 2000
            ' show 5000.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString))
            txtGrossAgri.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AgriReceipts").ToString), 0, Val(dtTaxDetails.Rows(0)("AgriReceipts").ToString))
            txtExpenditureIncome.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AgriExpenses").ToString), 0, Val(dtTaxDetails.Rows(0)("AgriExpenses").ToString))
            txtTotalDeductionAllowable.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString), 0, Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString))
            ' Relief rows are only read when the summary's Relief is positive. Only sections "90"
            ' and "91" are used, and a later row for the same section overwrites an earlier one.
            If Val(dtTaxDetails.Rows(0)("Relief").ToString) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM).Item("Section").ToString = "90" Then
                            txtRelief90.Text = IIf(IsDBNull(dt1.Rows(intM)("Amount")), 0, dt1.Rows(intM).Item("Amount").ToString)
                        ElseIf dt1.Rows(intM).Item("Section").ToString = "91" Then
                            txtRelief91.Text = IIf(IsDBNull(dt1.Rows(intM)("Amount")), 0, dt1.Rows(intM).Item("Amount").ToString)
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the first InterestDetails row for the assessee and year. If no row is found, the
    ''' interest boxes and the return code are left as they were.
    ''' </summary>
    Private Sub FillInterestDetails()

        Dim dtHead As New DataTable
        Dim strDuedate As String
        Dim strFiledate As String

        strsql = "Select * FROM InterestDetails" & _
               " WHERE AssesseeNo = " & intAssesseeNo.ToString & _
               " AND AY = '" & strAY & "' ;"
        dtHead = Connect.GetTable(strsql)

        If dtHead.Rows.Count > 0 Then
            ' A flag value of 1 or more selects the user-entered amount; otherwise the system
            ' amount is shown. Sections 234B and 234C follow the same rule below.
            If Val(dtHead.Rows(0)("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dtHead.Rows(0)("Int234AUser").ToString
            Else
                txtInt234A.Text = dtHead.Rows(0)("Int234ASystem").ToString
            End If
            If Val(dtHead.Rows(0)("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dtHead.Rows(0)("Int234BUser").ToString
            Else
                txtInt234B.Text = dtHead.Rows(0)("Int234BSystem").ToString
            End If
            If Val(dtHead.Rows(0)("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dtHead.Rows(0)("Int234CUser").ToString
            Else
                txtInt234C.Text = dtHead.Rows(0)("Int234CSystem").ToString
            End If
            strDuedate = dtHead.Rows(0)("DueDate").ToString
            strFiledate = dtHead.Rows(0)("ReturnFileOn").ToString
            ' The return code is set only for an Original return whose due and filing dates both
            ' parse. Filing on or before the due date selects index 0 and later filing selects
            ' index 1, so a return filed one day late gets index 1. In every other case the combo
            ' keeps its current selection.
            If cboReturnType.Text = "Original" Then
                If IsDate(strDuedate) = True And IsDate(strFiledate) = True Then
                    If CDate(strDuedate) >= CDate(strFiledate) Then
                        cboReturnCode.SelectedIndex = 0
                    Else
                        cboReturnCode.SelectedIndex = 1
                    End If
                End If
            End If
        End If

    End Sub

End Class
