' Saves an assessee's advance tax calculation for the selected AY, keeps derived totals in the
' text boxes up to date, starts a recalculation through frmDeduction, and fills frmChallan280 for
' the June installment. SaveData rewrites three tables one after another, each by deleting the
' assessee/AY rows and then inserting fresh rows built from the form's text boxes and Spread
' sheets. btnCalc_Click copies the form's figures into a TaxDetails row and sets blnAdvTaxCalc and
' blnNewTaxRegime before calling into frmDeduction. The TextChanged handlers recompute the "after"
' boxes whenever either operand changes.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Web.UI
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the same cycle for AdvanceTaxCalcDetails, AdvTaxDetails and AdvTaxCalcCGBreakup:
    ''' delete, reselect, add rows, then UpdateDataSet with that select text. If any step fails,
    ''' control jumps to L1, so tables handled before the failure stay rewritten and later ones are
    ''' left as they were.
    ''' </summary>
    Private Sub SaveData()
        On Error GoTo L1

        Dim dt As New DataTable
        Dim row_dt As DataRow
        Dim i As Integer
        'Delete from AdvanceTaxCalcDetails table
        StrSql = "Delete from AdvanceTaxCalcDetails where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & Replace(strAY.ToString, "'", "''") & "'"
        ' The delete must run before the select below, so the reloaded table holds no old rows and
        ' only the rows added here are passed on.
        RunSql(StrSql)
        'save into AdvanceTaxCalcDetails table
        StrSql = "Select * from AdvanceTaxCalcDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY.ToString, "'", "''") & "'"
        ' With the matching rows already deleted, this select returns an empty table that supplies
        ' the column layout for NewRow.
        dt = GetTable(StrSql)
        row_dt = dt.NewRow
        row_dt.Item("AssesseeNo") = intAssesseeNo.ToString
        row_dt.Item("AY") = strAY.ToString
        ' Val reads leading digits and gives 0 for empty or non-numeric text, so "12abc" is stored
        ' as 12 and a blank box as 0.
        row_dt.Item("SalaryIncome") = Val(txtSalIncome.Text)
        row_dt.Item("HPIncome") = Val(txtHPIncome.Text)
        row_dt.Item("BusinessIncome") = Val(txtBussIncome.Text)
        row_dt.Item("BusinessProfession") = Val(txtBusinessIncome.Text)
        row_dt.Item("SpeculationBusiness") = Val(txtSpeculationBusiness.Text)
        row_dt.Item("CGIncome") = Val(txtCGIncome.Text)
        row_dt.Item("OtherSourceIncome") = Val(txtOtherSource.Text)
        row_dt.Item("CasualIncome") = Val(txtCasualIncome.Text)
        row_dt.Item("RaceHorseIncome") = Val(txtRaceHorse.Text)
        row_dt.Item("ClubingIncome") = Val(txtClubingIncome.Text)
        row_dt.Item("Dedcution") = Val(txtDedcution.Text)
        row_dt.Item("AgriIncome") = Val(txtAgri.Text)
        row_dt.Item("TaxableIncome") = Val(txtTaxableIncome.Text)
        row_dt.Item("Tax") = Val(txtTax.Text)
        row_dt.Item("Rebate") = Val(txtRebate.Text)
        row_dt.Item("Relief") = Val(txtRelief.Text)
        row_dt.Item("TaxAfterRebate") = Val(txtTaxAfterRebate.Text)
        row_dt.Item("SC") = Val(txtSC.Text)
        row_dt.Item("Cess") = Val(txtCess.Text)
        row_dt.Item("TDS") = Val(txtTDS.Text)
        row_dt.Item("TaxAfterTDS") = Val(txtTaxAfterTDS.Text)
        row_dt.Item("AdvTax15Jun") = Val(txtAdvTax15Jun.Text)
        row_dt.Item("AdvTax15Sep") = Val(txtAdvTax15Sep.Text)
        row_dt.Item("AdvTax15Dec") = Val(txtAdvTax15Dec.Text)
        row_dt.Item("AdvTax15Mar") = Val(txtAdvTax15Mar.Text)
        ' From sprTaxDetails, column 1 holds income and column 2 tax for rows 1 to 4, 6 and 7.
        ' Rows 0 and 5 are not saved.
        row_dt.Item("WinningIncome") = Val(sprTaxDetails_Sheet1.Cells(1, 1).Value)
        row_dt.Item("WinningTax") = Val(sprTaxDetails_Sheet1.Cells(1, 2).Value)
        row_dt.Item("STCGIncome") = Val(sprTaxDetails_Sheet1.Cells(2, 1).Value)
        row_dt.Item("STCGTax") = Val(sprTaxDetails_Sheet1.Cells(2, 2).Value)
        row_dt.Item("RegularIncome") = Val(sprTaxDetails_Sheet1.Cells(3, 1).Value)
        row_dt.Item("RegularTax") = Val(sprTaxDetails_Sheet1.Cells(3, 2).Value)
        row_dt.Item("NRIIncome") = Val(sprTaxDetails_Sheet1.Cells(4, 1).Value)
        row_dt.Item("NRITax") = Val(sprTaxDetails_Sheet1.Cells(4, 2).Value)
        row_dt.Item("ListedSecIncome") = Val(sprTaxDetails_Sheet1.Cells(6, 1).Value)
        row_dt.Item("ListedSecTax") = Val(sprTaxDetails_Sheet1.Cells(6, 2).Value)
        row_dt.Item("OthAssestIncome") = Val(sprTaxDetails_Sheet1.Cells(7, 1).Value)
        row_dt.Item("OthAssetTax") = Val(sprTaxDetails_Sheet1.Cells(7, 2).Value)
        dt.Rows.Add(row_dt)
        ' The single summary row is written using the same select text that loaded the table.
        UpdateDataSet(StrSql, dt)
        dt.Clear()

        'Save into AdvTaxDetails table
        StrSql = "Delete from AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & Replace(strAY.ToString, "'", "''") & "'"
        RunSql(StrSql)
        StrSql = "Select * from AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY.ToString, "'", "''") & "'"
        dt = GetTable(StrSql)
        ' One AdvTaxDetails row per non-empty row of sprAdvanceTax. When NonEmptyRowCount is 0 the
        ' loop is skipped, and the AY is left with no challan rows.
        For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            row_dt = dt.NewRow
            row_dt.Item("AssesseeNo") = intAssesseeNo.ToString
            row_dt.Item("AY") = strAY.ToString
            row_dt.Item("InstallmentNo") = Val(sprAdvanceTax_Sheet1.Cells(i, 0).Text)
            row_dt.Item("BankBranchName") = sprAdvanceTax_Sheet1.Cells(i, 1).Text
            row_dt.Item("BSRCode") = Val(sprAdvanceTax_Sheet1.Cells(i, 2).Text)
            ' Bank branch and challan date are kept as the cell text, while the numeric columns go
            ' through Val.
            row_dt.Item("ChallanDate") = sprAdvanceTax_Sheet1.Cells(i, 3).Text
            row_dt.Item("ChallanNo") = Val(sprAdvanceTax_Sheet1.Cells(i, 4).Text)
            row_dt.Item("ChallanAmount") = Val(sprAdvanceTax_Sheet1.Cells(i, 5).Value)
            dt.Rows.Add(row_dt)
        Next i
        UpdateDataSet(StrSql, dt)
        dt.Clear()

        'Save into AdvTaxCalcCGBrakupTable
        StrSql = "Delete from AdvTaxCalcCGBreakup where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & Replace(strAY.ToString, "'", "''") & "'"
        RunSql(StrSql)
        StrSql = "Select * from AdvTaxCalcCGBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY.ToString, "'", "''") & "'"
        dt = GetTable(StrSql)
        ' Six breakup rows are always written, for grid rows 0 to 5, even when they are empty.
        ' InstallmentNo is the grid row index as text.
        For i = 0 To 5
            row_dt = dt.NewRow
            row_dt.Item("AssesseeNo") = intAssesseeNo.ToString
            row_dt.Item("AY") = strAY.ToString
            row_dt.Item("InstallmentNo") = i.ToString
            row_dt.Item("LTCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value)
            row_dt.Item("LTCG20") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value)
            row_dt.Item("STCG15") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value)
            row_dt.Item("STCG30") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value)
            row_dt.Item("STCGAppRate") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value)
            dt.Rows.Add(row_dt)
        Next i
        UpdateDataSet(StrSql, dt)
' Both the normal path and the error handler end here.
L0:
        Exit Sub
L1:
        ' The error is logged and reported, then Resume L0 clears the error and leaves the sub
        ' without retrying.
        LogError("FrmAdvanceTax- SaveData()")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub txtTaxSC_TextChanged(sender As Object, e As EventArgs) Handles txtTaxSC.TextChanged
        ' Tax after TDS is tax less TDS, for example 50000 - 12000 = 38000. Both txtTaxSC and
        ' txtTDS handlers run this, so editing either one refreshes it.
        txtTaxAfterTDS.Text = Val(txtTaxSC.Text) - Val(txtTDS.Text)
    End Sub

    Private Sub txtTDS_TextChanged(sender As Object, e As EventArgs) Handles txtTDS.TextChanged
        txtTaxAfterTDS.Text = Val(txtTaxSC.Text) - Val(txtTDS.Text)
    End Sub


    Private Sub btn15Dec_MouseHover(sender As Object, e As EventArgs) Handles btn15Dec.MouseHover
        ' Each hover/leave pair for the installment and section buttons only passes the button to
        ' the shared colour-change routines.
        MouseHoverEvent(sender) 'Calling Mouse Hover Color Change
    End Sub

    Private Sub btn15Dec_MouseLeave(sender As Object, e As EventArgs) Handles btn15Dec.MouseLeave
        MouseLeaveEvent(sender) 'Calling Mouse Leave Color Change
    End Sub

    Private Sub btn15Jun_MouseHover(sender As Object, e As EventArgs) Handles btn15Jun.MouseHover
        MouseHoverEvent(sender) 'Calling Mouse Hover Color Change
    End Sub

    Private Sub btn15Jun_MouseLeave(sender As Object, e As EventArgs) Handles btn15Jun.MouseLeave
        MouseLeaveEvent(sender) 'Calling Mouse Leave Color Change
    End Sub

    Private Sub btn15Mar_MouseHover(sender As Object, e As EventArgs) Handles btn15Mar.MouseHover
        MouseHoverEvent(sender) 'Calling Mouse Hover Color Change
    End Sub

    Private Sub btn15Mar_MouseLeave(sender As Object, e As EventArgs) Handles btn15Mar.MouseLeave
        MouseLeaveEvent(sender) 'Calling Mouse Leave Color Change
    End Sub

    Private Sub btn15Sep_MouseHover(sender As Object, e As EventArgs) Handles btn15Sep.MouseHover
        MouseHoverEvent(sender) 'Calling Mouse Hover Color Change
    End Sub

    Private Sub btn15Sep_MouseLeave(sender As Object, e As EventArgs) Handles btn15Sep.MouseLeave
        MouseLeaveEvent(sender) 'Calling Mouse Leave Color Change
    End Sub

    Private Sub btnBP_MouseHover(sender As Object, e As EventArgs) Handles btnBP.MouseHover
        MouseHoverEvent(sender) 'Calling Mouse Hover Color Change
    End Sub

    Private Sub btnBP_MouseLeave(sender As Object, e As EventArgs) Handles btnBP.MouseLeave
        MouseLeaveEvent(sender) 'Calling Mouse Leave Color Change
    End Sub

    Private Sub btnCG_MouseHover(sender As Object, e As EventArgs) Handles btnCG.MouseHover
        MouseHoverEvent(sender) 'Calling Mouse Hover Color Change
    End Sub

    Private Sub btnCG_MouseLeave(sender As Object, e As EventArgs) Handles btnCG.MouseLeave
        MouseLeaveEvent(sender) 'Calling Mouse Leave Color Change
    End Sub

    Private Sub btnOS_MouseHover(sender As Object, e As EventArgs) Handles btnOS.MouseHover
        MouseHoverEvent(sender) 'Calling Mouse Hover Color Change
    End Sub

    Private Sub btnOS_MouseLeave(sender As Object, e As EventArgs) Handles btnOS.MouseLeave
        MouseLeaveEvent(sender) 'Calling Mouse Leave Color Change
    End Sub

    Private Sub btnTax_MouseHover(sender As Object, e As EventArgs) Handles btnTax.MouseHover
        MouseHoverEvent(sender) 'Calling Mouse Hover Color Change
    End Sub

    Private Sub btnTax_MouseLeave(sender As Object, e As EventArgs) Handles btnTax.MouseLeave
        MouseLeaveEvent(sender) 'Calling Mouse Leave Color Change
    End Sub

    Private Sub btnCalc_Click(sender As Object, e As EventArgs) Handles btnCalc.Click
        strAY = strAdvAY
        strAYLeft = Microsoft.VisualBasic.Left(strAY, 4)
        strPrevAY = (Convert.ToDouble(strAYLeft) - 1).ToString + "-" + Microsoft.VisualBasic.Right(strAYLeft, 2)
        ' AssesseeNo is used unquoted here as a number, while SaveData writes it as a quoted
        ' string.
        strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        dtTaxDetails = GetTable(strQsql)
        ' When no TaxDetails row exists for this assessee and AY, one is inserted and reloaded, so
        ' Rows(0) below is present.
        If dtTaxDetails.Rows.Count <= 0 Then
            StrSql = "insert into TaxDetails(AssesseeNo,AY)values(" & intAssesseeNo.ToString & ",'" & Replace(strAY, "'", "''") & "')"
            RunSql(StrSql)
            StrSql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
            dtTaxDetails = GetTable(StrSql)
        End If

        ' The salary written to TaxDetails is net of the standard deduction, while SaveData stores
        ' txtSalIncome as entered.
        dtTaxDetails.Rows(0).Item("SalIncome") = (Val(txtSalIncome.Text) - Val(txtStdDed.Text))
        dtTaxDetails.Rows(0).Item("HPIncome") = Val(txtHPIncome.Text)
        dtTaxDetails.Rows(0).Item("BussIncome") = Val(txtBusinessIncome.Text)
        dtTaxDetails.Rows(0).Item("SpeculationProfit") = Val(txtSpeculationBusiness.Text)
        ' For each capital gain head in rows 1 to 5, a positive value in column 7 is used.
        ' Otherwise the value in row 7 of columns 2 to 6 is stored negated. For example, if cell
        ' (1,7) is 0 and cell (7,2) is 5000, STCG111A becomes -5000.
        If Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 7).Value) > 0 Then
            dtTaxDetails.Rows(0).Item("STCG111A") = Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 7).Value)
        Else
            dtTaxDetails.Rows(0).Item("STCG111A") = -Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 2).Value)
        End If

        If Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 7).Value) > 0 Then
            dtTaxDetails.Rows(0).Item("STCG30") = Val(sprCapitalGainBreakUp_Sheet1.Cells(2, 7).Value)
        Else
            dtTaxDetails.Rows(0).Item("STCG30") = -Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 3).Value)
        End If

        If Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 7).Value) > 0 Then
            dtTaxDetails.Rows(0).Item("STCGOther") = Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 7).Value)
        Else
            dtTaxDetails.Rows(0).Item("STCGOther") = -Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 4).Value)
        End If

        If Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 7).Value) > 0 Then
            dtTaxDetails.Rows(0).Item("LTCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 7).Value)
        Else
            dtTaxDetails.Rows(0).Item("LTCG10") = -Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 5).Value)
        End If

        If Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 7).Value) > 0 Then
            dtTaxDetails.Rows(0).Item("LTCG20") = Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 7).Value)
        Else
            dtTaxDetails.Rows(0).Item("LTCG20") = -Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 6).Value)
        End If

        dtTaxDetails.Rows(0).Item("ClubbingIncome") = Val(txtClubingIncome.Text)
        dtTaxDetails.Rows(0).Item("OthIncome") = Val(txtOtherSource.Text)
        dtTaxDetails.Rows(0).Item("RaceHorsesProfit") = Val(txtRaceHorse.Text)
        dtTaxDetails.Rows(0).Item("CasualIncome") = Val(txtCasualIncome.Text)
        dtTaxDetails.Rows(0).Item("TDSTCS") = Val(txtTDS.Text)
        dtTaxDetails.Rows(0).Item("Deduction") = Val(txtDedcution.Text)
        dtTaxDetails.Rows(0).Item("AgriReceipts") = Val(txtAgri.Text)
        ' Set before frmDeduction runs, so that code can see the call came from the advance tax
        ' screen.
        blnAdvTaxCalc = True
        ' AY strings are compared as text. Because they share the "yyyy-yy" shape, text order
        ' matches year order, and the new regime flag is set only from 2021-22 with the new regime
        ' option chosen.
        If strAY >= "2021-22" And rdoNewRegime.Checked = True Then
            blnNewTaxRegime = True
        Else
            blnNewTaxRegime = False
        End If
        ' frmDeduction is loaded hidden, then its Next handler is called directly so the
        ' calculation runs without the user moving through that form.
        frmDeduction.Visible = False
        frmDeduction.Show()
        frmDeduction.TsbNext_Click(sender, e)
        ' Only the June update depends on the year, applying from 2017-18. The September handler
        ' on the next line runs every time.
        If strAY >= "2017-18" Then txtAdvTax15Jun_TextChanged(sender, e)
        txtAdvTax15Sep_TextChanged(sender, e)
    End Sub

    Private Sub btnCalc_MouseHover(sender As Object, e As EventArgs) Handles btnCalc.MouseHover
        MouseHoverEvent(sender) 'Calling Mouse Hover Color Change
    End Sub

    Private Sub btnCalc_MouseLeave(sender As Object, e As EventArgs) Handles btnCalc.MouseLeave
        MouseLeaveEvent(sender) 'Calling Mouse Leave Colro Change
    End Sub

    Private Sub txtTax_TextChanged(sender As Object, e As EventArgs) Handles txtTax.TextChanged
        ' Tax after rebate is tax less rebate, for example 25000 - 12500 = 12500. Editing txtTax
        ' or txtRebate triggers the same update.
        txtTaxAfterRebate.Text = Val(txtTax.Text) - Val(txtRebate.Text)
    End Sub

    Private Sub txtRebate_TextChanged(sender As Object, e As EventArgs) Handles txtRebate.TextChanged
        txtTaxAfterRebate.Text = Val(txtTax.Text) - Val(txtRebate.Text)
    End Sub



    ''' <summary>
    ''' Prepares challan 280 as an advance tax payment for installment 1 by dividing the June amount
    ''' back into tax, surcharge and cess, then shows the challan form for the advance tax AY.
    ''' </summary>
    Private Sub btn15Jun_Click(sender As Object, e As EventArgs) Handles btn15Jun.Click
        frmChallan280.rdoAdvTx.Checked = True
        frmChallan280.txtInstallment.Text = 1
        Select Case strAY
            ' From 2019-20 with surcharge, tax = amount / 114.4 * 100 and surcharge = 10% of that
            ' tax, so 11440 gives 10000 and 1000. Cess is (tax + surcharge) * dblCessRate.
            Case Is >= "2019-20"
                If (Val(txtSC.Text)) > 0 Then
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Jun.Text) / 114.4 * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(txtAdvTax15Jun.Text) / 114.4 * 100 * 0.1)
                    frmChallan280.txtEC.Text = Math.Round((Val(Val(txtAdvTax15Jun.Text) / 114.4 * 100) + Val(Val(txtAdvTax15Jun.Text) / 114.4 * 100 * 0.1)) * dblCessRate)
                Else
                    ' Without surcharge the cess is whatever is left after tax. For example 10400
                    ' / 104 * 100 = 10000 tax, and 10400 - 10000 = 400 cess. Each part is rounded
                    ' separately, so their sum can differ from the amount by a unit.
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Jun.Text) / 104 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Jun.Text) - (Val(txtAdvTax15Jun.Text) / 104 * 100))
                End If
            Case Is < "2019-20"
                If (Val(txtSC.Text)) > 0 Then
                    ' Before 2019-20 the same split is made with divisors 113.3 and 103 in place
                    ' of 114.4 and 104.
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Jun.Text) / 113.3 * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(txtAdvTax15Jun.Text) / 113.3 * 100 * 0.1)
                    frmChallan280.txtEC.Text = Math.Round((Val(Val(txtAdvTax15Jun.Text) / 113.3 * 100) + Val(Val(txtAdvTax15Jun.Text) / 113.3 * 100 * 0.1)) * dblCessRate)
                Else
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Jun.Text) / 103 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Jun.Text) - (Val(txtAdvTax15Jun.Text) / 103 * 100))
                End If
        End Select
        ' The AY combo is set after the form is shown, using the advance tax AY rather than strAY.
        frmChallan280.Show()
        frmChallan280.Visible = True
        frmChallan280.cboAY.Text = strAdvAY.ToString
    End Sub
End Class
