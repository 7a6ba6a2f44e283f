' Works out interest under sections 234B and 234C for the tax-detail form and wires up the
' advance-tax grid around them. CalculateInterest234B builds a month-by-month schedule in
' spr234BDetails. It starts from the assessed tax and the advance tax paid, then takes
' self-assessment payments from GetSATaxPaidInMonth and lets them reduce first the running
' interest and then the unpaid balance. CalculateInterest234CForCGGain has frmCGAdvanceTax compute
' capital-gain rates and shortfall values, copies them into sprAdvanceTax and finishes with
' CalculateAdvTaxSheetTotal. Grid edits and button clicks set blnTaxDetailsItemChanged and trigger
' recalculation or open frmAdvChallan.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports System.Web
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills spr234BDetails with one row per month from 1 April of strAYLeft through the
    ''' return-date month, and puts the rounded sum of the monthly interest (column 3) into txt234B;
    ''' earlier rows feed later ones through column 10.
    ''' </summary>
    Public Sub CalculateInterest234B()
        Dim intRowIndex As Integer = 0
        Dim dblAdvanceTaxAmount As Double = 0
        ' Assessment-year strings such as "2016-17" compare as text, which orders correctly only
        ' while every value keeps the same yyyy-yy shape; in this branch the 44AD figure is used
        ' as the base.
        If Val(txtTaxAfterTDS44AD.Text) <> Val(txtTaxAftTDS.Text) And (Val(txtTaxAfterTDS44AD.Text) > 0 Or dbl44ADIncomeForInterest > 0) And strAY <= "2016-17" Then
            If strAY >= "2018-19" Then
                dblAdvanceTaxAmount = Val(txtTaxAftTDS.Text)
            Else
                dblAdvanceTaxAmount = Val(txtTaxAfterTDS44AD.Text)
            End If
        Else
            dblAdvanceTaxAmount = Val(txtTaxAftTDS.Text)
        End If

        ' Below 10,000 of assessed tax, or for a resident senior or very senior citizen with no
        ' business income, no interest applies; the grid is emptied and left with two blank rows.
        If Val(dblAdvanceTaxAmount) < 10000 Or (strResStatus = "Resident" And (blnSeniorCitizen Or blnVerySeniorCitizen) And Not blnBPIncome) Then
            spr234BDetails_Sheet1.RowCount = 0
            txt234B.Text = 0
            spr234BDetails_Sheet1.RowCount = 0
            spr234BDetails_Sheet1.RowCount = 2
            Exit Sub
        End If
        If Not IsDate(mskReturnDate.Text) Then
            txt234B.Text = 0
            ShowErrorMessage("Date format should be dd/MM/yyyy but it in " & System.Globalization.CultureInfo.CurrentUICulture.DateTimeFormat.ShortDatePattern & mskReturnDate.Text)
            mskReturnDate.Focus()
            Exit Sub
        End If
        Dim dMonth As Double = 0
        ' Counts months inclusively, e.g. strAYLeft 2023 and return date 15/07/2023 give DateDiff
        ' 3, plus 1, so 4 rows for Apr to Jul.
        Dim dblMonthFirstDay As Double = DateAndTime.DateDiff(DateInterval.Month, CDate("01/04/" & strAYLeft), CDate(mskReturnDate.Text)) + 1
        ' Resetting to zero rows clears cells from an earlier run, so column 8 stays blank in
        ' months without a payment.
        spr234BDetails_Sheet1.RowCount = 0
        ' Interest is scheduled only when advance tax paid is under 90% of the assessed tax;
        ' otherwise txt234B is set to 0.
        If Val(txtAdvTax.Text) < Val(dblAdvanceTaxAmount) * 0.9 Then
            spr234BDetails_Sheet1.RowCount = dblMonthFirstDay
            Dim dblBalanceTax234B As Double = 0
            Dim dbltotalInt As Double = 0
            dblBalanceTax234B = Val(dblAdvanceTaxAmount) - Val(txtAdvTax.Text)
            Dim dtCurrDate As Date = CDate("01/04/" & strAYLeft)
            For intRowIndex = 0 To dblMonthFirstDay - 1
                spr234BDetails_Sheet1.Cells(intRowIndex, 0).Text = dtCurrDate.ToString("MMM")
                spr234BDetails_Sheet1.Cells(intRowIndex, 1).Text = dtCurrDate.ToString("yyyy")
                spr234BDetails_Sheet1.Cells(intRowIndex, 2).Value = dblBalanceTax234B
                ' Monthly interest is 1% of the balance rounded down to a whole hundred, e.g.
                ' 25,350 becomes 25,300, giving 253.
                spr234BDetails_Sheet1.Cells(intRowIndex, 3).Value = (dblBalanceTax234B - (dblBalanceTax234B Mod 100)) * 0.01
                dbltotalInt = dbltotalInt + spr234BDetails_Sheet1.Cells(intRowIndex, 3).Value
                ' Only the first month carries 234A plus 234C interest in column 4, each taken
                ' from the user-entered box when its checkbox is ticked, and only when some tax
                ' was paid before self-assessment.
                If intRowIndex = 0 Then
                    If Val(txtTaxPaidBeforeSA.Text) > 0 Then
                        dMonth = 0
                        If chk234A.Checked = True Then
                            dMonth = Val(txt234AUser.Text)
                        Else
                            dMonth = Val(txt234A.Text)
                        End If

                        If chk234C.Checked = True Then
                            dMonth = dMonth + Val(txt234CUser.Text)
                        Else
                            dMonth = dMonth + Val(txt234C.Text)
                        End If
                        spr234BDetails_Sheet1.Cells(intRowIndex, 4).Value = dMonth
                    Else
                        spr234BDetails_Sheet1.Cells(intRowIndex, 4).Value = 0
                    End If
                Else
                    spr234BDetails_Sheet1.Cells(intRowIndex, 4).Value = 0
                End If
                If intRowIndex = 0 Then
                    spr234BDetails_Sheet1.Cells(intRowIndex, 5).Value = Val(spr234BDetails_Sheet1.Cells(intRowIndex, 3).Value) + Val(Val(spr234BDetails_Sheet1.Cells(intRowIndex, 4).Value))
                Else
                    ' Column 5 is interest still due: the previous row's unabsorbed interest
                    ' (column 10) plus this month's interest.
                    spr234BDetails_Sheet1.Cells(intRowIndex, 5).Value = Val(spr234BDetails_Sheet1.Cells(intRowIndex - 1, 10).Value) + Val(spr234BDetails_Sheet1.Cells(intRowIndex, 3).Value)
                End If
                ' The "01-MMM-yyyy" string is converted to a Date for the lookup, so only its
                ' month and year matter.
                spr234BDetails_Sheet1.Cells(intRowIndex, 6).Value = GetSATaxPaidInMonth("01-" & spr234BDetails_Sheet1.Cells(intRowIndex, 0).Text & "-" & spr234BDetails_Sheet1.Cells(intRowIndex, 1).Text)
                ' A payment first absorbs outstanding interest: column 7 is the smaller of
                ' interest due and amount paid, or 0 with no payment.
                If Val(spr234BDetails_Sheet1.Cells(intRowIndex, 6).Value) > 0 Then
                    If Val(spr234BDetails_Sheet1.Cells(intRowIndex, 5).Value) <= Val(spr234BDetails_Sheet1.Cells(intRowIndex, 6).Value) Then
                        spr234BDetails_Sheet1.Cells(intRowIndex, 7).Value = Val(spr234BDetails_Sheet1.Cells(intRowIndex, 5).Value)
                    Else
                        spr234BDetails_Sheet1.Cells(intRowIndex, 7).Value = Val(spr234BDetails_Sheet1.Cells(intRowIndex, 6).Value)
                    End If
                Else
                    spr234BDetails_Sheet1.Cells(intRowIndex, 7).Value = 0
                End If
                If Val(spr234BDetails_Sheet1.Cells(intRowIndex, 6).Value) > 0 Then
                    ' The part of the payment left after interest (column 8) goes against the tax
                    ' balance.
                    spr234BDetails_Sheet1.Cells(intRowIndex, 8).Value = Val(spr234BDetails_Sheet1.Cells(intRowIndex, 6).Value) - Val(spr234BDetails_Sheet1.Cells(intRowIndex, 7).Value)
                End If
                ' The balance never drops below zero, e.g. balance 20,000 with interest 200 and a
                ' 5,000 payment gives column 7 200, column 8 4,800, new balance 15,200 and next
                ' month's interest 152.
                dblBalanceTax234B = IIf(dblBalanceTax234B - Val(spr234BDetails_Sheet1.Cells(intRowIndex, 8).Value) > 0, dblBalanceTax234B - Val(spr234BDetails_Sheet1.Cells(intRowIndex, 8).Value), 0)
                spr234BDetails_Sheet1.Cells(intRowIndex, 9).Value = dblBalanceTax234B
                ' Column 10 carries interest not covered by this month's payment into the next
                ' row, floored at zero.
                spr234BDetails_Sheet1.Cells(intRowIndex, 10).Value = IIf(Val(spr234BDetails_Sheet1.Cells(intRowIndex, 5).Value) - Val(spr234BDetails_Sheet1.Cells(intRowIndex, 7).Value) > 0, Val(spr234BDetails_Sheet1.Cells(intRowIndex, 5).Value) - Val(spr234BDetails_Sheet1.Cells(intRowIndex, 7).Value), 0)
                dtCurrDate = dtCurrDate.AddMonths(1)
            Next intRowIndex
            ' Only the 1% monthly amounts are summed; columns 4 and 5 do not add to txt234B.
            txt234B.Text = Math.Round(dbltotalInt)
        Else
            txt234B.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Sums column 4 of every sprTaxPaidBeforeSA row whose column 2 holds a date in the same month
    ''' and year as dtMonthDate; rows without a valid date are skipped and an empty sheet yields 0.
    ''' </summary>
    Private Function GetSATaxPaidInMonth(dtMonthDate As Date) As Double
        GetSATaxPaidInMonth = 0
        Dim dblTaxPaid As Double = 0
        For intRowIndex = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
            If IsDate(sprTaxPaidBeforeSA_Sheet1.Cells(intRowIndex, 2).Text) Then
                ' Matching on the "MMM" and "yyyy" text ignores the day, so any payment date
                ' within the month counts.
                If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(intRowIndex, 2).Text).ToString("MMM") = dtMonthDate.ToString("MMM") And _
                    CDate(sprTaxPaidBeforeSA_Sheet1.Cells(intRowIndex, 2).Text).ToString("yyyy") = dtMonthDate.ToString("yyyy") Then
                    dblTaxPaid = dblTaxPaid + Val(sprTaxPaidBeforeSA_Sheet1.Cells(intRowIndex, 4).Value)
                End If
            End If
        Next
        GetSATaxPaidInMonth = dblTaxPaid
    End Function

    ''' <summary>
    ''' Opens the challan form for the clicked installment, shown 1-based as the row index plus one.
    ''' </summary>
    Private Sub sprAdvanceTax_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprAdvanceTax.ButtonClicked
        blnTaxDetailsItemChanged = True
        frmAdvChallan.lblInstallmentNo.Text = e.Row + 1
        frmAdvChallan.Show()
        frmAdvChallan.BringToFront()
    End Sub
    ''' <summary>
    ''' An edit in column 3 clears the advance-tax total, the 234C figure and the installment
    ''' totals, then recalculates 234C from the grid.
    ''' </summary>
    Public Sub sprAdvanceTax_Change(sender As Object, e As ChangeEventArgs) Handles sprAdvanceTax.Change
        blnTaxDetailsItemChanged = True
        If e.Column = 3 Then
            txtAdvTax.Text = 0
            txt234C.Text = 0
            txtAdvTotalInte.Text = ""
            txtAdvTotalInstall.Text = ""
            CalculateInterest234C()
        End If
    End Sub
    ''' <summary>
    ''' Toggles the 234B schedule panel, placing and sizing it each time it is shown and flipping
    ''' the button caption as the open or closed marker.
    ''' </summary>
    Private Sub btn234B_Click(sender As System.Object, e As System.EventArgs) Handles btn234B.Click
        If grb234BDetails.Visible = True Then
            grb234BDetails.Visible = False
            btn234B.Text = ">>"
        Else
            grb234BDetails.Location = New Point(395, 250)
            grb234BDetails.Size = New Point(573, 180)
            grb234BDetails.Visible = True
            grb234BDetails.BringToFront()
            btn234B.Text = "<<"
        End If
    End Sub
    ''' <summary>
    ''' Clears columns 7 and 8 of the advance-tax grid, has frmCGAdvanceTax compute capital-gain
    ''' figures for the assessee status and year, writes the results into columns 5 and 6, and then
    ''' retotals the sheet.
    ''' </summary>
    Private Sub CalculateInterest234CForCGGain()
        Dim blnSTCGAdded As Boolean
        Dim blnLTCGAdded As Boolean
        Dim strSCRate As String
        For intRowIndex = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            sprAdvanceTax_Sheet1.Cells(intRowIndex, 7).Text = ""
            sprAdvanceTax_Sheet1.Cells(intRowIndex, 8).Text = ""
        Next
        frmCGAdvanceTax.Show()
        blnSTCGAdded = False
        blnLTCGAdded = False
        strSCRate = 0
        ' When surcharge exists, blnLTCGAdded is set and strSCRate ends up as surcharge as a
        ' percentage of tax after rebate, e.g. 1,500 over 10,000 gives 15, passed on as 0.15.
        If Val(txtSC.Text) > 0 Then
            blnLTCGAdded = True
            strSCRate = Replace(lblSecRate.Text, "@", "")
            strSCRate = Trim(Replace(strSCRate, "%", ""))
            strSCRate = Val(txtSC.Text) / Val(txtTaxAftRebate.Text) * 100
        End If
        Dim dblSTCGRate, dblLTCGRate, dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet As Double
        Dim dblLTCGSPFromSheet, dblLTCGGain112A, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet As Double
        Dim dblSCRateForLTCG As Double = 0
        Dim OtherLTCGRate As Double

        ' The first argument True marks the company path; the last argument is the rate applied to
        ' other income, defaulting to 0.3.
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Then
            ' From assessment year 2025-26 CalculateCGShortFallFrom2025 is used; earlier years use
            ' CalculateCGShortFall with the same arguments.
            If strAY >= "2025-26" Then
                frmCGAdvanceTax.CalculateCGShortFallFrom2025(True, blnLTCGAdded, Val(strSCRate) / 100, dblSTCGRate, dblLTCGRate, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet, dblLTCGGain112A,
                        dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet, dblLTCGSPFromSheet, OtherLTCGRate, 0.3)
            Else
                frmCGAdvanceTax.CalculateCGShortFall(True, blnLTCGAdded, Val(strSCRate) / 100, dblSTCGRate, dblLTCGRate, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet, dblLTCGGain112A,
                                                     dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet, dblLTCGSPFromSheet, OtherLTCGRate, 0.3)
            End If
            ' From 2024-25 the computation is repeated, and the later call supplies the values
            ' written to the grid. When surcharge is present and row 4 of sprTaxDetails has a
            ' positive column 2, the rate is column 2 divided by column 1 of that row; otherwise
            ' it falls back to 0.3.
            If strAY >= "2024-25" Then
                If blnLTCGAdded And Val(sprTaxDetails_Sheet1.Cells(4, 2).Value) > 0 Then
                    dblSCRateForLTCG = Val(sprTaxDetails_Sheet1.Cells(4, 2).Value) / Val(sprTaxDetails_Sheet1.Cells(4, 1).Value)
                End If
                If dblSCRateForLTCG > 0 Then
                    If strAY >= "2025-26" Then
                        frmCGAdvanceTax.CalculateCGShortFallFrom2025(True, blnLTCGAdded, Val(strSCRate) / 100, dblSTCGRate, dblLTCGRate, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet, dblLTCGGain112A,
                        dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet, dblLTCGSPFromSheet, OtherLTCGRate, dblSCRateForLTCG)
                    Else
                        frmCGAdvanceTax.CalculateCGShortFall(True, blnLTCGAdded, Val(strSCRate) / 100, dblSTCGRate, dblLTCGRate, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet, dblLTCGGain112A,
                      dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet, dblLTCGSPFromSheet, OtherLTCGRate, dblSCRateForLTCG)
                    End If
                Else
                    If strAY >= "2025-26" Then
                        frmCGAdvanceTax.CalculateCGShortFallFrom2025(True, blnLTCGAdded, Val(strSCRate) / 100, dblSTCGRate, dblLTCGRate, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet, dblLTCGGain112A,
                        dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet, dblLTCGSPFromSheet, OtherLTCGRate, 0.3)
                    Else
                        frmCGAdvanceTax.CalculateCGShortFall(True, blnLTCGAdded, Val(strSCRate) / 100, dblSTCGRate, dblLTCGRate, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet, dblLTCGGain112A,
                      dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet, dblLTCGSPFromSheet, OtherLTCGRate, 0.3)
                    End If
                End If
            End If

            frmCGAdvanceTax.BringToFront()
            ' The values held in the passed variables after the calls are laid out in rows 0 to 4,
            ' columns 5 and 6.
            sprAdvanceTax_Sheet1.Cells(0, 5).Value = dblSTCGRate
            sprAdvanceTax_Sheet1.Cells(0, 6).Value = dblSTCGSurcharge
            sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblLTCGRate
            sprAdvanceTax_Sheet1.Cells(1, 6).Value = dblLTCGSurcharge
            sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblOtherSTCGFromSheet
            sprAdvanceTax_Sheet1.Cells(2, 6).Value = dblSTCGSPFromSheet
            sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblOtherLTCGFromSheet
            sprAdvanceTax_Sheet1.Cells(3, 6).Value = dblLTCGSPFromSheet
            sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblLTCGGain112A
            sprAdvanceTax_Sheet1.Cells(4, 6).Value = OtherLTCGRate
        Else
            ' From 2017-18 non-company assessees use their regular slab rate for other income
            ' instead of a flat 0.3.
            If strAY >= "2017-18" Then
                Dim dblOtherRegular As Double = GetRegularIncomeSlabrate()
                ' From 2024-25, when surcharge is present and row 4 has a positive column 2, the
                ' slab rate is replaced by that row's column 2 over column 1 ratio.
                If strAY >= "2024-25" Then
                    If blnLTCGAdded And Val(sprTaxDetails_Sheet1.Cells(4, 2).Value) > 0 Then
                        dblOtherRegular = Val(sprTaxDetails_Sheet1.Cells(4, 2).Value) / Val(sprTaxDetails_Sheet1.Cells(4, 1).Value)
                    End If
                End If
                ' From 2026-27, or when strReCal234C is the text "True", the slab rate is
                ' restored, overriding the ratio.
                If strAY >= "2026-27" Or strReCal234C = "True" Then
                    dblOtherRegular = GetRegularIncomeSlabrate()
                End If
                If dblOtherRegular > 0 Then
                    If strAY >= "2025-26" Then
                        frmCGAdvanceTax.CalculateCGShortFallFrom2025(False, blnLTCGAdded, Val(strSCRate) / 100, dblSTCGRate, dblLTCGRate, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet,
                    dblLTCGGain112A, dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet, dblLTCGSPFromSheet, OtherLTCGRate, dblOtherRegular)
                    Else
                        frmCGAdvanceTax.CalculateCGShortFall(False, blnLTCGAdded, Val(strSCRate) / 100, dblSTCGRate, dblLTCGRate, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet,
                      dblLTCGGain112A, dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet, dblLTCGSPFromSheet, OtherLTCGRate, dblOtherRegular)
                    End If
                Else
                    If strAY >= "2025-26" Then
                        frmCGAdvanceTax.CalculateCGShortFallFrom2025(False, blnLTCGAdded, Val(strSCRate) / 100, dblSTCGRate, dblLTCGRate, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet,
                    dblLTCGGain112A, dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet, dblLTCGSPFromSheet, OtherLTCGRate, dblOtherRegular)
                    Else
                        frmCGAdvanceTax.CalculateCGShortFall(False, blnLTCGAdded, Val(strSCRate) / 100, dblSTCGRate, dblLTCGRate, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet,
                      dblLTCGGain112A, dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet, dblLTCGSPFromSheet, OtherLTCGRate, dblOtherRegular)
                    End If
                End If

                frmCGAdvanceTax.BringToFront()
                sprAdvanceTax_Sheet1.Cells(0, 5).Value = dblSTCGRate
                sprAdvanceTax_Sheet1.Cells(0, 6).Value = dblSTCGSurcharge
                sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblLTCGRate
                sprAdvanceTax_Sheet1.Cells(1, 6).Value = dblLTCGSurcharge
                sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblOtherSTCGFromSheet
                sprAdvanceTax_Sheet1.Cells(2, 6).Value = dblSTCGSPFromSheet
                sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblOtherLTCGFromSheet
                sprAdvanceTax_Sheet1.Cells(3, 6).Value = dblLTCGSPFromSheet
                sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblLTCGGain112A
                sprAdvanceTax_Sheet1.Cells(4, 6).Value = OtherLTCGRate
            Else
                ' Before 2017-18 the flat 0.3 rate is used and the results sit one row lower, in
                ' rows 1 to 4; dblLTCGGain112A and OtherLTCGRate are not written.
                If strAY >= "2025-26" Then
                    frmCGAdvanceTax.CalculateCGShortFallFrom2025(False, blnLTCGAdded, Val(strSCRate) / 100, dblSTCGRate, dblLTCGRate, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet,
              dblLTCGGain112A, dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet, dblLTCGSPFromSheet, OtherLTCGRate, 0.3)
                Else
                    frmCGAdvanceTax.CalculateCGShortFall(False, blnLTCGAdded, Val(strSCRate) / 100, dblSTCGRate, dblLTCGRate, dblOtherSTCGFromSheet, dblOtherLTCGFromSheet,
              dblLTCGGain112A, dblSTCGSurcharge, dblLTCGSurcharge, dblSTCGSPFromSheet, dblLTCGSPFromSheet, OtherLTCGRate, 0.3)
                End If

                frmCGAdvanceTax.BringToFront()
                sprAdvanceTax_Sheet1.Cells(1, 5).Value = dblSTCGRate
                sprAdvanceTax_Sheet1.Cells(1, 6).Value = dblSTCGSurcharge
                sprAdvanceTax_Sheet1.Cells(2, 5).Value = dblLTCGRate
                sprAdvanceTax_Sheet1.Cells(2, 6).Value = dblLTCGSurcharge
                sprAdvanceTax_Sheet1.Cells(3, 5).Value = dblOtherSTCGFromSheet
                sprAdvanceTax_Sheet1.Cells(3, 6).Value = dblSTCGSPFromSheet
                sprAdvanceTax_Sheet1.Cells(4, 5).Value = dblOtherLTCGFromSheet
                sprAdvanceTax_Sheet1.Cells(4, 6).Value = dblLTCGSPFromSheet
            End If
        End If
        ' Totals are recomputed only after columns 5 and 6 have been filled.
        CalculateAdvTaxSheetTotal()
    End Sub


End Class
