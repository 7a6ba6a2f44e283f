' For one row of the allowance grid sprAllowance_Sheet1, works out how much of the amount received
' is exempt and how much stays taxable, and writes both results back into that row. The allowance
' name in column 0 picks the rule. Most rules build a cap from a per-unit limit times the
' multiplier in column 1, compare it with the amount in column 3, and put the exempt part in
' column 4 and the rest in column 5. Column 6 is read either as a flag or as a count of children,
' depending on the rule. The recognised PF rule reads other rows, so those rows must already hold
' their amounts, and the conveyance rule depends on the form-level strAY string.
Imports Microsoft.Office.Interop
Imports System.Math
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intRow is a zero-based row index into sprAllowance_Sheet1. A name that matches no Case
    ''' leaves columns 4 and 5 of the row untouched.
    ''' </summary>
    Private Sub CalculateExemptIncome(ByVal intRow As Integer)
        Dim strMetroCity As String
        Dim dblExemptAmount As Double
        Dim dblAllowance As Double
        ' An empty column 6 becomes "", so the later comparisons with "True" fail and the lower
        ' per-unit rate applies. IIf evaluates both branches before choosing one.
        strMetroCity = IIf(sprAllowance_Sheet1.Cells(intRow, 6).Value = Nothing, "", sprAllowance_Sheet1.Cells(intRow, 6).Value)
        dblExemptAmount = 0
        ' Both sides are upper-cased, so the grid text matches whatever its letter case.
        Select Case UCase(sprAllowance_Sheet1.Cells(intRow, 0).Text)
            Case UCase("EMPLOYER'S CONTRIBUTION TO STATUTORY PF")
                ' Statutory PF is treated as fully exempt: column 4 receives the whole amount and
                ' column 5 receives zero.
                sprAllowance_Sheet1.Cells(intRow, 4).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value)
                sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
            Case UCase("EMPLOYER'S CONTRIBUTION TO RECOGNISED PF")
                ' When the contribution is zero or less, nothing is written, so columns 4 and 5
                ' keep whatever they held before.
                If sprAllowance_Sheet1.Cells(intRow, 3).Value > 0 Then
                    For RowCount As Int16 = 0 To sprAllowance_Sheet1.NonEmptyRowCount - 1
                        ' Unlike the Select Case above, this comparison is case-sensitive and
                        ' exact, so a row must read exactly "Basic*" or "Dearness Allowance" to
                        ' count. Every such row's column 3 is added, duplicates included.
                        If sprAllowance_Sheet1.Cells(RowCount, 0).Text = "Basic*" Or sprAllowance_Sheet1.Cells(RowCount, 0).Text = "Dearness Allowance" Then
                            dblExemptAmount = dblExemptAmount + Val(sprAllowance_Sheet1.Cells(RowCount, 3).Value)
                        End If
                    Next
                    ' The exempt part is the smaller of the contribution and 12% of that sum.
                    ' Example: Basic 300000 plus DA 100000 gives 400000, and 12% of it is 48000. A
                    ' contribution of 60000 then gives 48000 exempt, and the next line leaves
                    ' 12000 taxable. Math.Round with no mode rounds halves to the even integer.
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = IIf(Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) > Round(dblExemptAmount * 0.12), Round(dblExemptAmount * 0.12), Val(sprAllowance_Sheet1.Cells(intRow, 3).Value))
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - Val(sprAllowance_Sheet1.Cells(intRow, 4).Value)
                End If
            Case UCase("CONVEYANCE ALLOWANCE")
                ' strAY is compared as a string, so the order is ordinal text order. This works
                ' only while every year keeps the same "YYYY-YY" shape. The Cases are tested
                ' top-down, so the newest threshold must stay first.
                Select Case strAY
                    ' From "2019-20" onward the cap is zero, so the whole amount in column 3 falls
                    ' into the taxable column.
                    Case Is >= "2019-20"
                        dblExemptAmount = 0
                    Case Is >= "2016-17"
                        If strMetroCity = "True" Then
                            ' Example: with strAY "2017-18" and 12 in column 1, a metro row gets a
                            ' cap of 12 × 3200 = 38400, and a non-metro row gets 19200.
                            dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 3200
                        Else
                            dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 1600
                        End If
                    Case Else
                        If strMetroCity = "True" Then
                            dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 1600
                        Else
                            dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 800
                        End If
                End Select
                ' The same three-way split is used for every capped allowance below. Above the
                ' cap, the cap is exempt and the excess is taxable. Below or at the cap, all of it
                ' is exempt and the taxable part is zero. The equal branch gives the same numbers
                ' as the less branch.
                If Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) > dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - dblExemptAmount
                ElseIf Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) < dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value)
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                End If
            Case UCase("COUNTER-INSURGENCY ALLOWANCE")
                ' Example: 12 in column 1 gives a cap of 46800. A received amount of 50000 then
                ' splits into 46800 exempt and 3200 taxable.
                dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 3900
                If Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) > dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - dblExemptAmount
                ElseIf Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) < dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value)
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                End If
            Case UCase("TRANSPORT DUTY (MONTHLY) ALLOWANCE")
                ' This cap comes from 70% of column 2, not from the received amount. Example:
                ' 15000 gives 10500, which is above 10000, so the per-unit figure is held at 10000
                ' and multiplied by column 1.
                dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 2).Value) * 0.7
                If dblExemptAmount > 10000 Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 10000
                    ' In both branches the taxable part is the received amount minus the computed
                    ' exempt figure, with no lower bound of zero. A received amount smaller than
                    ' that figure gives a negative value here.
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - Val(sprAllowance_Sheet1.Cells(intRow, 4).Value)
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - Val(sprAllowance_Sheet1.Cells(intRow, 4).Value)
                End If
            Case UCase("UNDERGROUND ALLOWANCE")
                dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 800
                If Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) > dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - dblExemptAmount
                ElseIf Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) < dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value)
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                End If
            Case UCase("SPECIAL COMPENSATORY ALLOWANCE")
                ' This allowance and those that follow differ only in the per-unit limit
                ' multiplied by column 1.
                dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 200
                If Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) > dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - dblExemptAmount
                ElseIf Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) < dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value)
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                End If
            Case UCase("COMPENSATORY FIELD AREA ALLOWANCE")
                dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 2600
                If Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) > dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - dblExemptAmount
                ElseIf Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) < dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value)
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                End If
            Case UCase("COMPENSATORY MODIFIED FIELD AREA ALLOWANCE")
                dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 1000
                If Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) > dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - dblExemptAmount
                ElseIf Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) < dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value)
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                End If
            Case UCase("ISLAND DUTY ALLOWANCE")
                dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 3250
                If Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) > dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - dblExemptAmount
                ElseIf Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) < dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value)
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                End If
            Case UCase("HIGHLY ACTIVE FIELD AREA ALLOWANCE")
                dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 4200
                If Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) > dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - dblExemptAmount
                ElseIf Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) < dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value)
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                End If
            Case UCase("HIGH ALTITUDE (UNCONGENIAL CLIMATE) ALLOWANCE")
                ' Here the column 6 flag picks between per-unit limits of 1600 and 1060, in the
                ' same way it does for conveyance.
                If strMetroCity = "True" Then
                    dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 1600
                Else
                    dblExemptAmount = Val(sprAllowance_Sheet1.Cells(intRow, 1).Value) * 1060
                End If

                If Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) > dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - dblExemptAmount
                ElseIf Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) < dblExemptAmount Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value)
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblExemptAmount
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                End If
            Case UCase("ENTERTAINMENT ALLOWANCE")
                dblAllowance = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value)
                ' This cap is a flat 5000, not multiplied by column 1, so the number of periods
                ' has no effect on it.
                If dblAllowance > 5000 Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = 5000
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - 5000
                ElseIf dblAllowance < 5000 Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblAllowance
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = dblAllowance
                    sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
                End If
            Case UCase("CHILDREN EDUCATION ALLOWANCE")
                Dim dblTotal As Double
                ' The yearly received amount is divided by 12 to get a monthly figure, which is
                ' then capped per child.
                dblTotal = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) / 12
                Dim intNo_Of_Child As Int16
                ' For this allowance column 6 holds a child count rather than the flag.
                ' Non-numeric text counts as zero children, which makes the exempt amount zero.
                ' Val returns a Double, and assigning it to Int16 rounds any fraction.
                If IsNumeric(sprAllowance_Sheet1.Cells(intRow, 6).Text) Then
                    intNo_Of_Child = Val(sprAllowance_Sheet1.Cells(intRow, 6).Value)
                Else
                    intNo_Of_Child = 0
                End If

                ' With fewer than two children, the monthly figure is taken through MinOf2 against
                ' 100 and scaled by the child count. With two or more, the figure is first split
                ' per child and then counted for only two children. Example: 6000 received, 12 in
                ' column 1, 3 children: 500 / 3 ≈ 166.67. If MinOf2 yields the smaller value, that
                ' is 100 × 2 × 12 = 2400 exempt and 3600 taxable.
                If intNo_Of_Child < 2 Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = MinOf2(100, dblTotal) * intNo_Of_Child * Val(sprAllowance_Sheet1.Cells(intRow, 1).Value)
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = MinOf2(100, dblTotal / intNo_Of_Child) * 2 * Val(sprAllowance_Sheet1.Cells(intRow, 1).Value)
                End If
                ' The taxable part is whatever the capped exemption did not cover.
                sprAllowance_Sheet1.Cells(intRow, 5).Value = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value) - Val(sprAllowance_Sheet1.Cells(intRow, 4).Value)

            Case UCase("CHILDREN HOSTEL EXPENDITURE ALLOWANCE")
                Dim dblHostelTotal As Double
                ' Unlike the education rule, this one uses column 2 directly as the per-child
                ' figure, without dividing column 3 by 12.
                dblHostelTotal = Val(sprAllowance_Sheet1.Cells(intRow, 2).Value)
                Dim intNo_Of_Child As Int16
                If IsNumeric(sprAllowance_Sheet1.Cells(intRow, 6).Text) Then
                    ' CInt is reached only after IsNumeric has accepted the text, so non-numeric
                    ' input falls to zero children instead of raising an error.
                    intNo_Of_Child = CInt(sprAllowance_Sheet1.Cells(intRow, 6).Text)
                Else
                    intNo_Of_Child = 0
                End If

                ' This follows the same pattern as the education rule, but with a limit of 300.
                ' The final multiplier is read through Val of the cell's text, where the other
                ' branch reads its value.
                If intNo_Of_Child < 2 Then
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = MinOf2(300, dblHostelTotal) * intNo_Of_Child * Val(sprAllowance_Sheet1.Cells(intRow, 1).Value)
                Else
                    sprAllowance_Sheet1.Cells(intRow, 4).Value = MinOf2(300, dblHostelTotal / intNo_Of_Child) * 2 * Val(sprAllowance_Sheet1.Cells(intRow, 1).Text)
                End If

            Case UCase("ACCUMULATED BALANCE PARTICIPATING IN RECOGNIZED PROVIDENT FUND U/S 10(11)")
                ' The accumulated provident fund balance is fully exempt: all of column 3 goes to
                ' column 4, and column 5 is zero.
                dblAllowance = Val(sprAllowance_Sheet1.Cells(intRow, 3).Value)
                sprAllowance_Sheet1.Cells(intRow, 4).Value = dblAllowance
                sprAllowance_Sheet1.Cells(intRow, 5).Value = 0
        End Select
    End Sub

End Class
