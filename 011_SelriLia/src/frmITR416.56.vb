Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the selected entry from activeSpread, which must be set before this menu is used,
    ''' then refreshes the totals of that schedule.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        ' Dispatch is by control Name string, so renaming a grid silently breaks its delete
        ' handling. House-property entries are columns, so a column is removed instead of a row.
        If activeSpread.Name = "sprHouseProperty" Then
            DeleteColums(activeSpread)
            ' Runs after DeleteColums, so ColumnCount already excludes the removed column. With
            ' Option Strict Off the string "1" is converted to a number, so with 4 columns left
            ' the last header becomes "3".
            Me.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(Me.sprHouseProperty_Sheet1.ColumnCount - 1).Label = CStr(Me.sprHouseProperty_Sheet1.ColumnCount - (1.ToString))
        Else
            ' Rows are removed before the recalculation below, so the totals no longer include the
            ' deleted entry. A grid whose name matches no branch is only trimmed, with no
            ' recalculation.
            DeleteRows(activeSpread)
            If activeSpread.Name = "sprSalary" Then 'Salary Info.
                ' Change handlers are called with Nothing for sender and args, so they must not
                ' read either.
                Call sprSalary_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprCGDeduct" Then 'Ann'LTCG111A - Securities Income
                Call sprCGDeduct_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOSOther" Then 'Other Source
                Call sprOSOther_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprDTAA" Then 'DTAA
                ' Deleting from sprDTAA recalculates through the sprOS2 handler.
                Call sprOS2_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprDeduction" Then 'Deduction
                Call sprDeduction_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GA" Then 'Deduction Ann_80G - II. Deduction in respect of donations of the nature referred to in sec. 80G.
                Call spr80GA_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GB" Then 'Deduction Ann_80G - I.Donations entitled for 100 percent deduction without qualifying limit
                Call spr80GB_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GC" Then 'Deduction Ann_80G - I.Donations entitled for 100 percent deduction without qualifying limit
                Call spr80GC_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GD" Then 'Deduction Ann_80G - I.Donations entitled for 100 percent deduction without qualifying limit
                Call spr80GD_Change(Nothing, Nothing)

            ElseIf activeSpread.Name = "sprIncChargebleIT3" Then 'Income Chargeble to Tax Rate of Exchange (Linked Advance Tax Schedule) - IT-2 Manual
                Call sprIncChargebleIT3_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprAdvanceTax" Then 'Advance Tax Schedule
                Call sprAdvanceTax_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS16" Then 'TDS
                Call sprTDS16_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS16A" Then 'TDS
                Call sprTDS16A_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS26QB" Then 'TDS
                Call sprTDS26QB_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTCS" Then 'TCS
                Call sprTCS_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprITR2SchdTR" Then 'ScheduleTR
                Call sprITR2SchdTR_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOSOther" Then 'Other Source
                Call sprOSOther_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOS2" Then 'Other Source
                Call sprOS2_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSchUD" Then 'Net Urban Land
                Call sprSchUD_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSch10A" Then 'Shedule 10A
                Call sprSch10A_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSch10AA" Then 'Shedule 10AA
                Call sprSch10AA_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSchIFPartenerDetail" Then 'Petnership Firm
                Call sprSchIFPartenerDetail_Change(Nothing, Nothing)

            End If
        End If
    End Sub
End Class
