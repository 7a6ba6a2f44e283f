' Event handlers that keep a form's summary text boxes in step with its FarPoint spreadsheet
' grids. Each grid's Advance handler appends a row when the user moves forward off the end of the
' sheet. Its Change handler re-sums whole columns into total boxes, and its Paint handler re-runs
' that Change logic on every redraw. MouseDown handlers record the last grid clicked in the shared
' activeSpread field. TextChanged handlers then carry totals into further boxes, so one grid edit
' can cascade through several chained fields.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Environment
Imports System.Text 'FOR STRING BUILDER
Imports System.Xml.Serialization
Imports Microsoft.Win32
Imports System.Data.Odbc
Imports SelriLia.TPITRMod1
Imports SelriLia.ITRModule

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only a forward advance grows the sheet by one empty row so entry can continue; moving
    ''' backward adds nothing.
    ''' </summary>
    Private Sub spr80GB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GB.Advance

        If e.AdvanceNext Then
            spr80GB_Sheet1.RowCount += 1
        End If


    End Sub

    Private Sub spr80GC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance

        If e.AdvanceNext Then
            spr80GC_Sheet1.RowCount += 1
        End If

    End Sub

    Private Sub spr80GD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance

        If e.AdvanceNext Then
            spr80GD_Sheet1.RowCount += 1
        End If

    End Sub

    ''' <summary>
    ''' Recomputes both totals from scratch rather than adjusting by the edited cell, so deleted or
    ''' overwritten values drop out. The text box itself is the accumulator: each step reads it back
    ''' with Val and writes the new sum. Val turns empty or non-numeric cells into 0. For example,
    ''' column 6 values 1000 and 500 give 1500.
    ''' </summary>
    Private Sub spr80GA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GA.Change

        Dim n As Integer

        txtTotal80GA.Text = 0
        txtElgAmtTotal80GA.Text = 0

        ' The range is 0 to NonEmptyRowCount - 1, so when the sheet has no data, the loop body is
        ' skipped and both totals stay 0.
        For n = 0 To (spr80GA_Sheet1.NonEmptyRowCount - 1)

            txtTotal80GA.Text = Val(txtTotal80GA.Text) + Val(spr80GA_Sheet1.Cells(n, 6).Value)
            txtElgAmtTotal80GA.Text = Val(txtElgAmtTotal80GA.Text) + Val(spr80GA_Sheet1.Cells(n, 7).Value)

        Next n


    End Sub

    ''' <summary>
    ''' Same totalling as spr80GA_Change, applied to this grid's columns 6 and 7.
    ''' </summary>
    Private Sub spr80GB_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
        Dim n As Integer

        txtTotal80GB.Text = 0
        txtElgAmtTotal80GB.Text = 0

        For n = 0 To (spr80GB_Sheet1.NonEmptyRowCount - 1)

            txtTotal80GB.Text = Val(txtTotal80GB.Text) + Val(spr80GB_Sheet1.Cells(n, 6).Value)
            txtElgAmtTotal80GB.Text = Val(txtElgAmtTotal80GB.Text) + Val(spr80GB_Sheet1.Cells(n, 7).Value)

        Next n

    End Sub

    ''' <summary>
    ''' Same totalling as spr80GA_Change, applied to this grid's columns 6 and 7.
    ''' </summary>
    Private Sub spr80GC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change

        Dim n As Integer

        txtTotal80GC.Text = 0
        txtElgAmtTotal80GC.Text = 0

        For n = 0 To (spr80GC_Sheet1.NonEmptyRowCount - 1)

            txtTotal80GC.Text = Val(txtTotal80GC.Text) + Val(spr80GC_Sheet1.Cells(n, 6).Value)
            txtElgAmtTotal80GC.Text = Val(txtElgAmtTotal80GC.Text) + Val(spr80GC_Sheet1.Cells(n, 7).Value)

        Next n

    End Sub

    ''' <summary>
    ''' Same totalling as spr80GA_Change, applied to this grid's columns 6 and 7.
    ''' </summary>
    Private Sub spr80GD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
        Dim n As Integer

        txtTotal80GD.Text = 0
        txtElgAmtTotal80GD.Text = 0

        For n = 0 To (spr80GD_Sheet1.NonEmptyRowCount - 1)

            txtTotal80GD.Text = Val(txtTotal80GD.Text) + Val(spr80GD_Sheet1.Cells(n, 6).Value)
            txtElgAmtTotal80GD.Text = Val(txtElgAmtTotal80GD.Text) + Val(spr80GD_Sheet1.Cells(n, 7).Value)

        Next n

    End Sub

    ''' <summary>
    ''' Builds an event argument from the active cell only to satisfy the Change signature; the
    ''' Change handler ignores it. Totals are therefore refreshed whenever the grid is repainted,
    ''' not only after an edit.
    ''' </summary>
    Private Sub spr80GA_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GA.Paint

        spr80GA_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GA),
                                                                         spr80GA_Sheet1.ActiveRowIndex, spr80GA_Sheet1.ActiveColumnIndex))

    End Sub

    Private Sub spr80GB_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GB.Paint

        spr80GB_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GB),
                                                                         spr80GB_Sheet1.ActiveRowIndex, spr80GB_Sheet1.ActiveColumnIndex))

    End Sub

    Private Sub spr80GC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GC.Paint

        spr80GC_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GC),
                                                                         spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex))

    End Sub

    Private Sub spr80GD_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GD.Paint

        spr80GD_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GD),
                                                                         spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex))

    End Sub
    ''' <summary>
    ''' activeSpread is shared form state; each MouseDown handler overwrites it with the grid that
    ''' received the click.
    ''' </summary>
    Private Sub spr80GA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub
    Private Sub sprSTCG4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG4.MouseDown
        activeSpread = sprSTCG4
    End Sub
    Private Sub spr80GB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub
    Private Sub spr80GC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub
    Private Sub spr80GD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD

    End Sub

    Private Sub sprDeduction_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance

        If e.AdvanceNext Then
            sprDeduction_Sheet1.RowCount += 1
        End If

    End Sub

    Private Sub sprDeduction_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
        Dim n As Integer
        Dim strDeduction As String

        txtTotalDeduction.Text = 0
        txtDeductVIAI.Text = 0
        txtDeductVIAII.Text = 0

        For n = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            strDeduction = sprDeduction_Sheet1.Cells(n, 0).Text.Trim
            Select Case strDeduction
                Case "80C", "80CCC", "80CCDEmployeeOrSE", "80CCDEmployer", "80CCG", "80D", "80DD", "80DDB", "80E", "80EE", "80G", "80GG", "80GGC", "80TTA", "80U"
                    txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(n, 2).Value)
                Case "80IA", "80IAB", "80IB", "80IC", "80IC/80IE", "80ID", "80JJA", "80LA", "80P"
                    txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(n, 2).Value)
            End Select
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(n, 1).Value)
        Next n

    End Sub

    Private Sub sprDeduction_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction
    End Sub

    ''' <summary>
    ''' Val normalises the copy, so an empty total shows as 0.
    ''' </summary>
    Private Sub txtTotalDeduction_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalDeduction.TextChanged
        txtDeductionChapVIA.Text = Val(txtTotalDeduction.Text)
    End Sub


    ''' <summary>
    ''' The figure in cell (7,3) is derived only when cell (5,3) is positive. It is then 18.5% of
    ''' cell (6,3), rounded with Math.Round's default round-half-to-even. For example, 100 gives
    ''' 18.5, which becomes 18, and 1000000 gives 185000. Otherwise the cell is forced to 0.
    ''' </summary>
    Private Sub sprSCHAMT_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSCHAMT.Change
        If (Val(sprSCHAMT_Sheet1.Cells(5, 3).Value) > 0) Then
            sprSCHAMT_Sheet1.Cells(7, 3).Value = Math.Round(Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) * 0.185)
        Else
            sprSCHAMT_Sheet1.Cells(7, 3).Value = 0
        End If
        ' Negative values are shown as 0 in both text boxes, while the grid cells keep their own
        ' values.
        txtdeemedIncome.Text = IIf(Val(sprSCHAMT_Sheet1.Cells(7, 3).Value) < 0, 0, Val(sprSCHAMT_Sheet1.Cells(7, 3).Value))
        txtDeemedTot115JC.Text = IIf(Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) < 0, 0, Val(sprSCHAMT_Sheet1.Cells(6, 3).Value))
    End Sub

    ''' <summary>
    ''' Only the fixed cell at row 13, column 5 is read; other cells of this grid do not feed the
    ''' text box.
    ''' </summary>
    Private Sub sprSchAMTC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchAMTC.Change

        txtTaxPaid115JD.Text = Val(sprSchAMTC_Sheet1.Cells(13, 5).Value)

    End Sub

    Private Sub sprIncChargebleIT3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIncChargebleIT3.Advance

        If e.AdvanceNext Then
            sprIncChargebleIT3_Sheet1.RowCount += 1
        End If

    End Sub

    ''' <summary>
    ''' For each row, column 1 holds a rate as a fraction and column 2 an income. Their product,
    ''' rounded to a whole number, is written to column 3. For example, 200000 at 0.15 gives 30000.
    ''' Columns 2 and 3 are then summed into the two totals, which start from "" and are read back
    ''' through Val as 0.
    ''' </summary>
    Private Sub sprIncChargebleIT3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncChargebleIT3.Change

        Dim n As Integer

        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""

        For n = 0 To (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1)

            sprIncChargebleIT3_Sheet1.Cells(n, 3).Value = Math.Round(sprIncChargebleIT3_Sheet1.Cells(n, 2).Value * sprIncChargebleIT3_Sheet1.Cells(n, 1).Value, 0)
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(n, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(n, 3).Text)


        Next n

    End Sub

    ''' <summary>
    ''' Runs when a column 0 combo closes on a non-empty choice. It converts the chosen label to a
    ''' percentage and stores it as a fraction in column 1, so "111A (STCG on shares where STT
    ''' paid)" gives 15, stored as 0.15. sprIncChargebleIT3_Change multiplies that rate by column 2.
    ''' </summary>
    Private Sub sprIncChargebleIT3_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp

        Dim strIndicator As String
        Dim intPercent As Integer

        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text <> "" Then
            If e.Column = 0 Then
                strIndicator = sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                ' Labels must match the combo's item text exactly. Any label not listed leaves
                ' intPercent at its default 0, which writes a rate of 0.
                Select Case strIndicator
                    Case "111A (STCG on shares where STT paid)"
                        intPercent = 15
                    Case "115AD (STCG for FIIs on securities where STT not paid)"
                        intPercent = 30
                    Case "112 proviso (LTCG on listed securities/ units without indexation)"
                        intPercent = 10
                    Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
                        intPercent = 10
                    Case "115AC (LTCG for non-resident on bonds/GDR)"
                        intPercent = 10
                    Case "115ACA (LTCG for an employee of specified company on GDR)"
                        intPercent = 10
                    Case "115AD (LTCG for FIIs on securities)"
                        intPercent = 10
                    Case "115E(b) - Income by way of long term capital gains"
                        intPercent = 10
                    Case "112 (LTCG on others)"
                        intPercent = 20
                    Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                        intPercent = 30
                    Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
                        intPercent = 10
                    Case Else

                End Select

                sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = intPercent / 100
            End If
        End If
    End Sub

    Private Sub sprIncChargebleIT3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        activeSpread = sprIncChargebleIT3
    End Sub

    ''' <summary>
    ''' One special-income total feeds two other boxes; their own TextChanged handlers, if any,
    ''' continue the cascade.
    ''' </summary>
    Private Sub txtSchdSITotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchdSITotal.TextChanged
        txtSplIncome.Text = txtSchdSITotal.Text
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
    End Sub

    Private Sub txtSITAXTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSITAXTotal.TextChanged
        txtSplRateTax.Text = txtSITAXTotal.Text
    End Sub

    ''' <summary>
    ''' Shared by all five exempt-income boxes, so editing any one of them recomputes the whole sum.
    ''' </summary>
    Private Sub txtInterestExmptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterestExmptIncome.TextChanged,
         txtDividendExmptIncome.TextChanged, txtLTCGExmptIncome.TextChanged, txtNetAgriIncome.TextChanged, txtOtherExemptIncome.TextChanged

        ' Setting the net agricultural box to 0 re-raises this same handler, which then sees 0 and
        ' completes. The outer call also finishes with the same sum, so a negative net figure
        ' never enters the total. For example, 5000 interest plus 2000 dividends plus -300
        ' agricultural income gives 7000.
        If Val(txtNetAgriIncome.Text) < 0 Then
            txtNetAgriIncome.Text = 0
        End If
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtNetAgriIncome.Text) + Val(txtOtherExemptIncome.Text)
        txtAgriIncome.Text = Val(txtNetAgriIncome.Text)

    End Sub

    ''' <summary>
    ''' Any change to gross, expenditure or unabsorbed figures rewrites the net box, which triggers
    ''' the exempt-income handler above. For example, 100000 - 30000 - 80000 = -10000, which that
    ''' handler then clamps to 0.
    ''' </summary>
    Private Sub txtGrossAgri_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrossAgri.TextChanged,
        txtUnabsorbedAgriIncome.TextChanged, txtExpenditureIncome.TextChanged
        txtNetAgriIncome.Text = Val(txtGrossAgri.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
    End Sub

    Private Sub sprAdvanceTax_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext Then
            sprAdvanceTax_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Column 4 of every row in range is summed into the total advance-tax box.
    ''' </summary>
    Private Sub sprAdvanceTax_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAdvanceTax.Change
        Dim n As Integer

        txtTotalAdvanceTax.Text = ""
        For n = 0 To (sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(n, 4).Value)
        Next n

        ' Only when blnAutoCalculate is set are the paid amounts split by column 0. Rows whose
        ' text is exactly "Advance Tax" go to txtAdvTaxPaid, and every other row, including a
        ' blank label, goes to txtSATaxPaid. When the flag is off, those two boxes keep whatever
        ' they already hold.
        If blnAutoCalculate = True Then
            txtAdvTaxPaid.Text = 0
            txtSATaxPaid.Text = 0
            For n = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                If sprAdvanceTax_Sheet1.Cells(n, 0).Text = "Advance Tax" Then
                    txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(n, 4).Value)
                Else
                    txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(n, 4).Value)
                End If
            Next
        End If
    End Sub

    Private Sub sprAdvanceTax_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax

    End Sub

    ''' <summary>
    ''' Same row-growing pattern as the other grids: a forward advance past the end adds one row.
    ''' </summary>
    Private Sub sprTDS16A_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext Then
            sprTDS16A_Sheet1.RowCount += 1
        End If
    End Sub

End Class
