' Event handlers on a form that keep spreadsheet grids and their summary text boxes in step
' whenever the user edits a grid. Each Change handler re-derives totals or copied cells from fixed
' row and column positions, so the layout of each sheet is an unstated contract with this code.
' Some values flow onward: the two totals text boxes are mirrored into other boxes, and the
' current-year set-off grid writes into the brought-forward losses grid and the set-off grid. No
' fields are kept; all state lives in the controls.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Private Sub sprIncChargebleIT3_Change(sender As Object, e As ChangeEventArgs) Handles sprIncChargebleIT3.Change
        ' Both totals are cleared and rebuilt on every edit, and Val of an empty box is 0, so the
        ' first addition starts from zero. Rows past NonEmptyRowCount are not summed.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For cnt = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Val re-parses the running text before each addition, so cells of 100 and 250 leave
            ' the box showing 350.
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(cnt, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(cnt, 3).Value
        Next
    End Sub

    ''' <summary>
    ''' Both totals boxes raise this handler, so a change to either one refreshes both mirrored
    ''' boxes. The next handler writes the same tax value, so the order in which the two run makes
    ''' no difference.
    ''' </summary>
    Private Sub txtSchdSITotal_TextChanged(sender As Object, e As EventArgs) Handles txtSchdSITotal.TextChanged, txtSITAXTotal.TextChanged
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
        txtSplRateTax.Text = txtSITAXTotal.Text
    End Sub

    Private Sub txtSITAXTotal_TextChanged(sender As Object, e As EventArgs) Handles txtSITAXTotal.TextChanged
        txtSplRateTax.Text = txtSITAXTotal.Text
    End Sub


    Private Sub sprIncChargebleIT3_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp
        Dim perc As Integer
        ' The rate is filled in only when the edited cell is not empty and is in column 0.
        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text <> "" Then
            If e.Column = 0 Then
                Dim strVal As String = sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                ' Labels must match exactly. Any text not listed leaves perc at 0, which gives a
                ' rate of 0.
                Select Case strVal
                    Case "111A (STCG on shares where STT paid)" : perc = 15
                    Case "115AD (STCG for FIIs on securities where STT not paid)" : perc = 30

                    Case "112 proviso (LTCG on listed securities/ units without indexation)" : perc = 10
                    Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)" : perc = 10
                    Case "115AC (LTCG for non-resident on bonds/GDR)" : perc = 10
                    Case "115ACA (LTCG for an employee of specified company on GDR)" : perc = 10
                    Case "115AD (LTCG for FIIs on securities)" : perc = 10
                    Case "115E(b) - Income by way of long term capital gains" : perc = 10
                    Case "112 (LTCG on others)" : perc = 20

                    Case "115BB (Winnings from lotteries, puzzles, races, games etc.)" : perc = 30
                    Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident" : perc = 10
                End Select
                ' Division here is floating point, so a perc of 15 writes 0.15 into column 1 of
                ' the same row.
                sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = perc / 100
            End If
        End If
    End Sub

    Private Sub sprBfCfLosses_Change(sender As Object, e As ChangeEventArgs) Handles sprBfCfLosses.Change
        Dim k As Short
        Dim eFivyeforPrevcg As Double
        Dim eFiftypercfgcg As Double
        ' For each column from 2 on, row 12 works out to row 9 + row 11 - the larger of row 10 and
        ' a reference row. The reference is row 5 for columns 4 and 8, row 0 for column 5, and row
        ' 1 for all others. For example, with rows 9, 10, 11 and 1 at 1000, 300, 0 and 500, the
        ' result is 1000 - 300 + 0 - 200 = 500.
        For k = 2 To sprBfCfLosses_Sheet1.ColumnCount - 1
            If k = 4 OrElse k = 8 Then 'Loss not in current yr nd still brought fwd to brayt fwd of curr yr
                If Val(sprBfCfLosses_Sheet1.Cells(10, k).Value) > Val(sprBfCfLosses_Sheet1.Cells(5, k).Value) Then
                    sprBfCfLosses_Sheet1.Cells(12, k).Text = Val(sprBfCfLosses_Sheet1.Cells(9, k).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, k).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, k).Value)
                Else
                    eFivyeforPrevcg = Val(sprBfCfLosses_Sheet1.Cells(5, k).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, k).Value)
                    sprBfCfLosses_Sheet1.Cells(12, k).Text = Val(sprBfCfLosses_Sheet1.Cells(9, k).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, k).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, k).Value) - eFivyeforPrevcg
                End If

            ElseIf k = 5 Then  '8 yr earlier
                If Val(sprBfCfLosses_Sheet1.Cells(10, k).Value) > Val(sprBfCfLosses_Sheet1.Cells(0, k).Value) Then
                    sprBfCfLosses_Sheet1.Cells(12, k).Text = Val(sprBfCfLosses_Sheet1.Cells(9, k).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, k).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, k).Value)
                Else
                    eFiftypercfgcg = Val(sprBfCfLosses_Sheet1.Cells(0, k).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, k).Value)
                    sprBfCfLosses_Sheet1.Cells(12, k).Text = Val(sprBfCfLosses_Sheet1.Cells(9, k).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, k).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, k).Value) - eFiftypercfgcg
                End If
            Else  'curr year b/f
                If Val(sprBfCfLosses_Sheet1.Cells(10, k).Value) > Val(sprBfCfLosses_Sheet1.Cells(1, k).Value) Then
                    sprBfCfLosses_Sheet1.Cells(12, k).Text = Val(sprBfCfLosses_Sheet1.Cells(9, k).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, k).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, k).Value)
                Else
                    eFivyeforPrevcg = Val(sprBfCfLosses_Sheet1.Cells(1, k).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, k).Value)
                    sprBfCfLosses_Sheet1.Cells(12, k).Text = Val(sprBfCfLosses_Sheet1.Cells(9, k).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, k).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, k).Value) - eFivyeforPrevcg
                End If
            End If
        Next

        'Total losses setoff of current yr pr
        txtLossesOfCrYear.Text = 0
        ' This total always covers columns 2 to 8, whatever the sheet's column count.
        For k = 2 To 8
            txtLossesOfCrYear.Text = Val(txtLossesOfCrYear.Text) + Val(sprBfCfLosses_Sheet1.Cells(11, k).Value)
        Next

    End Sub

    Private Sub sprCurrYearSetoff_Change(sender As Object, e As ChangeEventArgs) Handles sprCurrYearSetoff.Change
        ' Only a positive sum of row 16, columns 2 to 4, is shown; zero or a negative total
        ' displays 0.
        If Val(sprCurrYearSetoff_Sheet1.Cells(16, 2).Value + sprCurrYearSetoff_Sheet1.Cells(16, 3).Value + sprCurrYearSetoff_Sheet1.Cells(16, 4).Value) > 0 Then
            txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(16, 2).Value + sprCurrYearSetoff_Sheet1.Cells(16, 3).Value + sprCurrYearSetoff_Sheet1.Cells(16, 4).Value)
        Else
            txtLossesOfCurrentYear.Text = 0
        End If
        '**************************************************************************************************************
        'Setoff of loss of curr yr against bf losses( short term and long term)
        For cnt As Integer = 1 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2
            ' The last column of rows 1 to NonEmptyRowCount - 2 is copied into column 1 of the
            ' set-off sheet, one row higher, so source row 1 lands on row 0.
            sprSetoffBfLosses_Sheet1.Cells(cnt - 1, 1).Text = sprCurrYearSetoff_Sheet1.Cells(cnt, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
        '*****************************************************************************************************************
        sprBfCfLosses_Sheet1.Cells(11, 2).Value = Val(sprCurrYearSetoff_Sheet1.Cells(17, 2).Value)  'short term
        ' Row 17 feeds row 11 of columns 2 and 3, which sprBfCfLosses_Change adds into its row 12
        ' results and into txtLossesOfCrYear.
        sprBfCfLosses_Sheet1.Cells(11, 3).Value = Val(sprCurrYearSetoff_Sheet1.Cells(17, 3).Value)  'long term
    End Sub

    Private Sub sprDeduction35_Change(sender As Object, e As ChangeEventArgs) Handles sprDeduction35.Change
        ' A single cell is copied, row 9 column 3 into row 80 column 5 of the business sheet, and
        ' Val turns a blank cell into 0.
        sprSchBP_Sheet1.Cells(80, 5).Value = Val(sprDeduction35_Sheet1.Cells(9, 3).Value)  '35 1B
    End Sub

    Private Sub sprLTCG_Change(sender As Object, e As ChangeEventArgs) Handles sprLTCG.Change
        ' Any edit to this grid reruns the full capital gains total.
        CalculateTotalCG()
    End Sub

    Private Sub sprMAT_Change(sender As Object, e As ChangeEventArgs) Handles sprMAT.Change, sprMAT15.Change
        ' Edits to either grid read only sprMAT_Sheet1. Row 43 is floored at 0, while row 44 is
        ' copied as is, negatives included.
        txtDeemedncome115JB.Text = If(Val(sprMAT_Sheet1.Cells(43, 4).Value) <= 0, 0, Val(sprMAT_Sheet1.Cells(43, 4).Value))
        txtdeemedIncome.Text = Val(sprMAT_Sheet1.Cells(44, 4).Value)
    End Sub
End Class
