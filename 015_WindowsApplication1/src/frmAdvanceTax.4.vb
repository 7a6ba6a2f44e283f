' Computes advance tax for the current assessee and then splits each quarterly instalment into
' challan figures. btnCalc_Click makes sure a TaxDetails row exists for the assessee and year. It
' copies the form's income, capital-gain, TDS, deduction and agricultural figures into that row,
' sets the shared flags, and hands control to frmDeduction's next step. It then re-fires the
' instalment TextChanged handlers. The 15 Jun and 15 Sep buttons take an instalment amount and
' back out its tax, surcharge and cess parts into frmChallan280, choosing rates by comparing
' assessment-year strings such as "2023-24".
Imports System.Math
Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    Private Sub btnCalc_Click(sender As Object, e As EventArgs) Handles btnCalc.Click
        ' Only in the new regime, a non-zero deduction prompts the user, and the deduction is
        ' reset to 0 only when the user answers Yes.
        If rdoNewRegime.Checked = True Then
            If Val(txtDedcution.Text) > 0 Then
                If ShowDialogMSG("Only Deduction 80CCH(2), 80CCD(2), 80JJAA are allowed in the New Tax Regime." & vbNewLine & "If the deduction is other than the above section, please remove it." & vbNewLine & vbNewLine & "Do you sure want to remove it?") = Windows.Forms.DialogResult.Yes Then
                    txtDedcution.Text = 0
                End If
            End If
        End If
        strAY = strAdvAY
        ' Derives the previous year label from the first four characters, e.g. "2024-25" gives
        ' "2024", which becomes "2023" plus "-" plus "24", so "2023-24".
        strAYLeft = Strings.Left(strAY, 4)
        strPrevAY = (Convert.ToDouble(strAYLeft) - 1).ToString + "-" + Strings.Right(strAYLeft, 2)

        strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTaxDetails = GetTable(strQsql)
        ' When no row exists for this assessee and year, one is inserted with only the keys and
        ' then re-read, so Rows(0) below always has a row to write into.
        If dtTaxDetails.Rows.Count <= 0 Then
            StrSql = "insert into TaxDetails(AssesseeNo,AY)values(" & intAssesseeNo.ToString & ",'" & strAY & "')"
            RunSql(StrSql)

            StrSql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtTaxDetails = GetTable(StrSql)
        End If

        ' Salary is stored net of the standard deduction, e.g. 900000 less 50000 is stored as
        ' 850000.
        dtTaxDetails.Rows(0)("SalIncome") = Val(txtSalIncome.Text) - Val(txtStdDed.Text)
        dtTaxDetails.Rows(0)("HPIncome") = Val(txtHPIncome.Text)
        dtTaxDetails.Rows(0)("BussIncome") = Val(txtBusinessIncome.Text)
        dtTaxDetails.Rows(0)("SpeculationProfit") = Val(txtSpeculationBusiness.Text)
        ' Each capital-gain field takes the positive gain from column 9 of its sheet row.
        ' Otherwise it takes the negated value from row 9 in the matching column 2 to 8, e.g. no
        ' gain in row 1 and 5000 at row 9, column 2 stores -5000.
        dtTaxDetails.Rows(0)("STCG111A") = If(Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 9).Value), -Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 2).Value))
        dtTaxDetails.Rows(0)("STCG30") = If(Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 9).Value), -Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 3).Value))
        dtTaxDetails.Rows(0)("STCGOther") = If(Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 9).Value), -Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 4).Value))
        dtTaxDetails.Rows(0)("LTCG10") = If(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 9).Value), -Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 5).Value))
        dtTaxDetails.Rows(0)("LTCG20") = If(Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 9).Value), -Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 6).Value))
        dtTaxDetails.Rows(0)("STCG20") = If(Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 9).Value), -Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 7).Value))
        dtTaxDetails.Rows(0)("LTCG125") = If(Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 9).Value), -Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 8).Value))
        dtTaxDetails.Rows(0)("ClubbingIncome") = Val(txtClubingIncome.Text)
        dtTaxDetails.Rows(0)("OthIncome") = Val(txtOtherSource.Text)
        dtTaxDetails.Rows(0)("RaceHorsesProfit") = Val(txtRaceHorse.Text)
        dtTaxDetails.Rows(0)("CasualIncome") = Val(txtCasualIncome.Text)
        dtTaxDetails.Rows(0)("TDSTCS") = Val(txtTDS.Text)
        dtTaxDetails.Rows(0)("Deduction") = Val(txtDedcution.Text)
        dtTaxDetails.Rows(0)("AgriReceipts") = Val(txtAgri.Text)

        ' Global flags tell frmDeduction that the call comes from the advance-tax screen and which
        ' regime applies.
        blnAdvTaxCalc = True

        ' String comparison works here because labels share the "YYYY-YY" form, so "2022-23" >=
        ' "2021-22" orders like the years themselves.
        If strAY >= "2021-22" And rdoNewRegime.Checked = True Then
            blnNewTaxRegime = True
        Else
            blnNewTaxRegime = False
        End If

        frmDeduction.Visible = False
        frmDeduction.Show()

        ' Runs frmDeduction's next-step logic directly, using the values just placed in
        ' dtTaxDetails and the flags set above.
        frmDeduction.TsbNext_Click(sender, e)

        ' The June instalment is recomputed only for years from "2017-18" on, while the September
        ' one is recomputed for every year.
        If strAY >= "2017-18" Then
            txtAdvTax15Jun_TextChanged(sender, e)
        End If

        txtAdvTax15Sep_TextChanged(sender, e)

    End Sub


    Private Sub btnCalc_MouseHover(sender As Object, e As EventArgs) Handles btnCalc.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCalc_MouseLeave(sender As Object, e As EventArgs) Handles btnCalc.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub txtTax_TextChanged(sender As Object, e As EventArgs) Handles txtTax.TextChanged
        ' Kept in step with txtRebate_TextChanged so that editing either box refreshes the net
        ' tax.
        txtTaxAfterRebate.Text = Val(txtTax.Text) - Val(txtRebate.Text)
    End Sub

    Private Sub txtRebate_TextChanged(sender As Object, e As EventArgs) Handles txtRebate.TextChanged
        txtTaxAfterRebate.Text = Val(txtTax.Text) - Val(txtRebate.Text)
    End Sub

    ''' <summary>
    ''' Fills challan 280 as advance tax, instalment 1, by splitting the June amount into tax,
    ''' surcharge and cess according to the year.
    ''' </summary>
    Private Sub btn15Jun_Click(sender As Object, e As EventArgs) Handles btn15Jun.Click

        frmChallan280.rdoAdvTx.Checked = True
        frmChallan280.txtInstallment.Text = 1

        Dim SCRate, EDURate, TotalRate As Double
        ' Surcharge is expressed as a percentage of net tax. With tax 100000 and surcharge 10000,
        ' SCRate is 10, EDURate is 4.4 (4% of 110) and TotalRate is 114.4.
        SCRate = Val(txtSC.Text) / Val(txtTaxAfterRebate.Text) * 100
        EDURate = (100 + SCRate) * 0.04
        TotalRate = 100 + SCRate + EDURate

        ' Cases are tested top-down with string comparisons, so the newest threshold must come
        ' first or older cases would catch later years.
        Select Case strAY

            Case Is >= "2023-24"
                If Val(txtSC.Text) > 0 Then
                    ' Using the example rates, an instalment of 11440 gives tax 10000, surcharge
                    ' round(10000 × 10%) = 1000 and cess round(11000 × 0.04) = 440.
                    frmChallan280.txtTax.Text = Round(Val(txtAdvTax15Jun.Text) / TotalRate * 100)
                    frmChallan280.txtSurcharge.Text = Round(Val(frmChallan280.txtTax.Text) * ((SCRate) / 100))
                    frmChallan280.txtEC.Text = Round((Round(Val(frmChallan280.txtTax.Text)) + Round(Val(frmChallan280.txtSurcharge.Text))) * 0.04, 0)
                Else
                    ' Without surcharge the amount is tax plus 4% cess, so 10400 splits into tax
                    ' 10000, and the cess is the remainder, 400.
                    frmChallan280.txtTax.Text = Round(Val(txtAdvTax15Jun.Text) / 104 * 100)
                    frmChallan280.txtEC.Text = Round((Val(txtAdvTax15Jun.Text)) - (Val(txtAdvTax15Jun.Text) / 104 * 100))
                End If

            Case Is >= "2019-20"
                If Val(txtSC.Text) > 0 Then
                    ' The rate is fixed at 114.4, made of 100 tax, 10 surcharge and 4% of 110. The
                    ' cess line here multiplies by the shared dblCessRate.
                    frmChallan280.txtTax.Text = Round(Val(txtAdvTax15Jun.Text) / 114.4 * 100)
                    frmChallan280.txtSurcharge.Text = Round((Val(txtAdvTax15Jun.Text) / 114.4 * 100) * 0.1)
                    frmChallan280.txtEC.Text = Round(((Val(txtAdvTax15Jun.Text) / 114.4 * 100) + (Val(txtAdvTax15Jun.Text) / 114.4 * 100) * 0.1) * dblCessRate)
                Else
                    frmChallan280.txtTax.Text = Round(Val(txtAdvTax15Jun.Text) / 104 * 100)
                    frmChallan280.txtEC.Text = Round((Val(txtAdvTax15Jun.Text)) - (Val(txtAdvTax15Jun.Text) / 104 * 100))

                End If
            Case Else
                If Val(txtSC.Text) > 0 Then
                    ' 113.3 is 100 tax, 10 surcharge and 3% of 110 cess. Without surcharge the
                    ' divisor is 103.
                    frmChallan280.txtTax.Text = Round(Val(txtAdvTax15Jun.Text) / 113.3 * 100)
                    frmChallan280.txtSurcharge.Text = Round((Val(txtAdvTax15Jun.Text) / 113.3 * 100) * 0.1)
                    frmChallan280.txtEC.Text = Round(((Val(txtAdvTax15Jun.Text) / 113.3 * 100) + (Val(txtAdvTax15Jun.Text) / 113.3 * 100) * 0.1) * dblCessRate)
                Else
                    frmChallan280.txtTax.Text = Round(Val(txtAdvTax15Jun.Text) / 103 * 100)
                    frmChallan280.txtEC.Text = Round((Val(txtAdvTax15Jun.Text)) - (Val(txtAdvTax15Jun.Text) / 103 * 100))
                End If
        End Select

        frmChallan280.Show()
        frmChallan280.Visible = True
        ' The year is set on the challan only after the form is shown.
        frmChallan280.cboAY.Text = strAdvAY.ToString

    End Sub

    ''' <summary>
    ''' Works like btn15Jun_Click on the September amount, but picks the instalment number from
    ''' assessee status and year.
    ''' </summary>
    Private Sub btn15Sep_Click(sender As Object, e As EventArgs) Handles btn15Sep.Click

        Dim SCRate, EDURate, TotalRate As Double
        SCRate = Val(txtSC.Text) / Val(txtTaxAfterRebate.Text) * 100
        EDURate = (100 + SCRate) * 0.04
        TotalRate = 100 + SCRate + EDURate

        frmChallan280.rdoAdvTx.Checked = True
        ' Companies, or any assessee from "2017-18" on, get instalment 2 here. Otherwise September
        ' is instalment 1.
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            frmChallan280.txtInstallment.Text = 2
        Else
            frmChallan280.txtInstallment.Text = 1
        End If

        Select Case strAY

            Case Is >= "2023-24"
                If Val(txtSC.Text) > 0 Then
                    frmChallan280.txtTax.Text = Round(Val(txtAdvTax15Sep.Text) / TotalRate * 100)
                    frmChallan280.txtSurcharge.Text = Round(Val(frmChallan280.txtTax.Text) * ((SCRate) / 100))
                    frmChallan280.txtEC.Text = Round((Round(Val(frmChallan280.txtTax.Text)) + Round(Val(frmChallan280.txtSurcharge.Text))) * 0.04, 0)
                Else
                    frmChallan280.txtTax.Text = Round(Val(txtAdvTax15Sep.Text) / 104 * 100)
                    frmChallan280.txtEC.Text = Round((Val(txtAdvTax15Sep.Text)) - (Val(txtAdvTax15Sep.Text) / 104 * 100))
                End If

            Case Is >= "2019-20"
                If Val(txtSC.Text) > 0 Then
                    frmChallan280.txtTax.Text = Round(Val(txtAdvTax15Sep.Text) / 114.4 * 100)
                    frmChallan280.txtSurcharge.Text = Round(Val(txtAdvTax15Sep.Text) / 114.4 * 100 * 0.1)
                    ' This branch applies a fixed 0.04 cess on tax plus surcharge, e.g. 11440
                    ' gives 10000, 1000 and 440.
                    frmChallan280.txtEC.Text = Round(((Val(txtAdvTax15Sep.Text) / 114.4 * 100) + (Val(txtAdvTax15Sep.Text) / 114.4 * 100 * 0.1)) * 0.04)
                Else
                    frmChallan280.txtTax.Text = Round(Val(txtAdvTax15Sep.Text) / 104 * 100)
                    frmChallan280.txtEC.Text = Round((Val(txtAdvTax15Sep.Text)) - (Val(txtAdvTax15Sep.Text) / 104 * 100))
                End If
            Case Else
                If Val(txtSC.Text) > 0 Then
                    frmChallan280.txtTax.Text = Round(Val(txtAdvTax15Sep.Text) / 113.3 * 100)
                    frmChallan280.txtSurcharge.Text = Round(Val(txtAdvTax15Sep.Text) / 113.3 * 100 * 0.1)
                    ' For earlier years cess is 3% of tax plus surcharge, e.g. 11330 gives 10000,
                    ' 1000 and 330.
                    frmChallan280.txtEC.Text = Round(((Val(txtAdvTax15Sep.Text) / 113.3 * 100) + (Val(txtAdvTax15Sep.Text) / 113.3 * 100 * 0.1)) * 0.03)
                Else
                    frmChallan280.txtTax.Text = Round(Val(txtAdvTax15Sep.Text) / 103 * 100)
                    frmChallan280.txtEC.Text = Round((Val(txtAdvTax15Sep.Text)) - (Val(txtAdvTax15Sep.Text) / 103 * 100))
                End If
        End Select

        frmChallan280.Show()
        ' BringToFront raises the challan form above other open windows after it is shown.
        frmChallan280.BringToFront()
        frmChallan280.cboAY.Text = strAdvAY.ToString

    End Sub

End Class
