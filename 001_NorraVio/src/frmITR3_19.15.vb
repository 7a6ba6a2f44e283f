' Recalculates a set of spreadsheet grids on a form and handles a few of their UI events. When a
' cell in sprDOA changes, each of columns 2 to 7 is rebuilt top-down, so every derived row reads
' rows already refreshed in the same pass. Rows 7 and 8 can optionally be filled from fixed
' per-column rates. Cal_DEP_DCG then copies selected rows of sprDOA and sprDPM into the sprDEP and
' sprDCG grids, so those grids are only current after a full sprDOA recalculation. The combo
' handlers split a "code - text" selection across two cells, and the print picture starts Word
' printing with error logging.
Option Strict Off
Option Explicit On

Imports Word = Microsoft.Office.Interop.Word
Imports System.Math
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all derived rows of columns 2 to 7 on any edit, not only the edited column, then
    ''' pushes results to the summary grids. Blank or non-numeric cells read as 0 through Val.
    ''' </summary>
    Private Sub sprDOA_Change(sender As Object, e As ChangeEventArgs) Handles sprDOA.Change
        Dim dbBalanceAmt As Double
        ' Columns 0 and 1 are outside the loop; only row 15 of column 1 is set after it.
        For i As Int16 = 2 To 7
            ' Row 3 is rows 0 plus 1 minus row 2, floored at 0. For example, 100 + 50 - 200 = -50
            ' becomes 0.
            sprDOA_Sheet1.Cells(3, i).Value = Val(sprDOA_Sheet1.Cells(0, i).Value) + Val(sprDOA_Sheet1.Cells(1, i).Value) - Val(sprDOA_Sheet1.Cells(2, i).Value)
            If Val(sprDOA_Sheet1.Cells(3, i).Value) < 0 Then
                sprDOA_Sheet1.Cells(3, i).Value = 0
            End If
            ' This is the amount by which row 2 exceeds rows 0 and 1, which is the negative of the
            ' unclamped row 3. With the figures above it is 50, and it is only used when positive.
            dbBalanceAmt = Val(sprDOA_Sheet1.Cells(2, i).Value) - Val(sprDOA_Sheet1.Cells(1, i).Value) - Val(sprDOA_Sheet1.Cells(0, i).Value)
            ' Row 6 is row 4 minus row 5, floored at 0, less any positive balance. For example,
            ' with row 4 = 80, row 5 = 10 and a balance of 50, row 6 = 70 - 50 = 20. The balance
            ' is subtracted after the floor check, so row 6 is not floored again.
            sprDOA_Sheet1.Cells(6, i).Value = IIf(Val(sprDOA_Sheet1.Cells(4, i).Value) - Val(sprDOA_Sheet1.Cells(5, i).Value) < 0, 0, IIf(dbBalanceAmt > 0, Val(sprDOA_Sheet1.Cells(4, i).Value) - Val(sprDOA_Sheet1.Cells(5, i).Value) - dbBalanceAmt, Val(sprDOA_Sheet1.Cells(4, i).Value) - Val(sprDOA_Sheet1.Cells(5, i).Value)))

            ' The call runs on every loop pass with the same edited column. On the pass where i
            ' equals that column, rows 3 and 6 are already fresh, so rows 7 and 8 get current
            ' values. It must precede row 9, which sums them.
            If chkAutoCalculatrDEM.Checked = True And sprDOA_Sheet1.ActiveColumnIndex > 0 Then
                Call DOACalculation(e.Column)
            End If

            ' Row 9 is rows 7 plus 8, and row 11 subtracts row 10 from it. Row 11 is the figure
            ' Cal_DEP_DCG copies into sprDEP.
            sprDOA_Sheet1.Cells(9, i).Value = Val(sprDOA_Sheet1.Cells(7, i).Value) + Val(sprDOA_Sheet1.Cells(8, i).Value)
            sprDOA_Sheet1.Cells(11, i).Value = Val(sprDOA_Sheet1.Cells(9, i).Value) - Val(sprDOA_Sheet1.Cells(10, i).Value)
            ' Any non-zero row 14 forces row 15 to 0 for that column.
            If Val(sprDOA_Sheet1.Cells(14, i).Value) = 0 Then
                If Val(sprDOA_Sheet1.Cells(6, i).Value) = 0 Then
                    ' When row 6 is 0, row 15 is built from row 3 plus the raw row 4 minus row 5
                    ' difference, less row 9, floored at 0.
                    sprDOA_Sheet1.Cells(15, i).Value = IIf(Val(sprDOA_Sheet1.Cells(3, i).Value) + Val(sprDOA_Sheet1.Cells(4, i).Value) - Val(sprDOA_Sheet1.Cells(5, i).Value) - Val(sprDOA_Sheet1.Cells(9, i).Value) < 0, 0, Val(sprDOA_Sheet1.Cells(3, i).Value) + Val(sprDOA_Sheet1.Cells(4, i).Value) - Val(sprDOA_Sheet1.Cells(5, i).Value) - Val(sprDOA_Sheet1.Cells(9, i).Value))
                Else
                    ' Otherwise the adjusted row 6 replaces rows 4 and 5. For example, 0 + 20 - 5
                    ' gives 15.
                    sprDOA_Sheet1.Cells(15, i).Value = IIf(Val(sprDOA_Sheet1.Cells(3, i).Value) + Val(sprDOA_Sheet1.Cells(6, i).Value) - Val(sprDOA_Sheet1.Cells(9, i).Value) < 0, 0, Val(sprDOA_Sheet1.Cells(3, i).Value) + Val(sprDOA_Sheet1.Cells(6, i).Value) - Val(sprDOA_Sheet1.Cells(9, i).Value))
                End If
            Else
                sprDOA_Sheet1.Cells(15, i).Value = 0
            End If
        Next
        ' Column 1 of row 15 simply mirrors row 0 of column 1.
        sprDOA_Sheet1.Cells(15, 1).Value = Val(sprDOA_Sheet1.Cells(0, 1).Value)
        Call Cal_DEP_DCG()
    End Sub

    ''' <summary>
    ''' Sets rows 8 and 9 of sprDPM columns 1 to 3 from rows 4 and 7. The row 9 rate is always half
    ''' the row 8 rate. For example, in column 2, a row 4 value of 1000 gives 300, and a row 7 value
    ''' of 1000 gives 150. Other columns are left unchanged. Cell values are multiplied directly
    ''' rather than through Val, so with Option Strict Off a non-numeric cell raises a conversion
    ''' error.
    ''' </summary>
    Private Sub DPMCalculation(intCol As Integer)
        If intCol = 1 Then
            sprDPM_Sheet1.Cells(8, intCol).Value = (Math.Round((sprDPM_Sheet1.Cells(4, intCol).Value * 0.15)))
            sprDPM_Sheet1.Cells(9, intCol).Value = (Math.Round((sprDPM_Sheet1.Cells(7, intCol).Value * 0.075)))
        End If
        If intCol = 2 Then
            sprDPM_Sheet1.Cells(8, intCol).Value = (Math.Round((sprDPM_Sheet1.Cells(4, intCol).Value * 0.3)))
            sprDPM_Sheet1.Cells(9, intCol).Value = (Math.Round((sprDPM_Sheet1.Cells(7, intCol).Value * 0.15)))
        End If
        If intCol = 3 Then
            sprDPM_Sheet1.Cells(8, intCol).Value = (Math.Round((sprDPM_Sheet1.Cells(4, intCol).Value * 0.4)))
            sprDPM_Sheet1.Cells(9, intCol).Value = (Math.Round((sprDPM_Sheet1.Cells(7, intCol).Value * 0.2)))
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for sprDOA columns 2 to 7: row 7 is a column rate times row 3, and row 8 is
    ''' half that rate times row 6. For example, in column 6, a row 3 of 1000 gives 250, and a row 6
    ''' of 400 gives 50. Math.Round rounds halves to even, so in column 2 a row 3 of 10 gives 0.5,
    ''' which becomes 0, while 30 gives 1.5, which becomes 2.
    ''' </summary>
    Private Sub DOACalculation(intCol As Integer)

        If intCol = 2 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = (Math.Round((sprDOA_Sheet1.Cells(3, intCol).Value * 0.05)))
            sprDOA_Sheet1.Cells(8, intCol).Value = (Math.Round((sprDOA_Sheet1.Cells(6, intCol).Value * 0.025)))
        End If
        If intCol = 3 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = (Math.Round((sprDOA_Sheet1.Cells(3, intCol).Value * 0.1)))
            sprDOA_Sheet1.Cells(8, intCol).Value = (Math.Round((sprDOA_Sheet1.Cells(6, intCol).Value * 0.05)))
        End If
        If intCol = 4 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = (Math.Round((sprDOA_Sheet1.Cells(3, intCol).Value * 0.4)))
            sprDOA_Sheet1.Cells(8, intCol).Value = (Math.Round((sprDOA_Sheet1.Cells(6, intCol).Value * 0.2)))
        End If
        If intCol = 5 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = (Math.Round((sprDOA_Sheet1.Cells(3, intCol).Value * 0.1)))
            sprDOA_Sheet1.Cells(8, intCol).Value = (Math.Round((sprDOA_Sheet1.Cells(6, intCol).Value * 0.05)))
        End If
        If intCol = 6 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = (Math.Round((sprDOA_Sheet1.Cells(3, intCol).Value * 0.25)))
            sprDOA_Sheet1.Cells(8, intCol).Value = (Math.Round((sprDOA_Sheet1.Cells(6, intCol).Value * 0.125)))
        End If
        If intCol = 7 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = (Math.Round((sprDOA_Sheet1.Cells(3, intCol).Value * 0.2)))
            sprDOA_Sheet1.Cells(8, intCol).Value = (Math.Round((sprDOA_Sheet1.Cells(6, intCol).Value * 0.1)))
        End If
    End Sub

    ''' <summary>
    ''' Copies results into column 2 of sprDEP and sprDCG using one row layout. Rows 1 to 3 take
    ''' sprDPM columns 1 to 3. Rows 6 to 8 and 10 to 12 take sprDOA columns 2 to 7, skipping row 9.
    ''' sprDEP receives sprDPM row 15 and sprDOA row 11.
    ''' </summary>
    Private Sub Cal_DEP_DCG()
        sprDEP_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(15, 1).Value)
        sprDEP_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(15, 2).Value)
        sprDEP_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(15, 3).Value)
        sprDEP_Sheet1.Cells(6, 2).Value = Val(sprDOA_Sheet1.Cells(11, 2).Value)
        sprDEP_Sheet1.Cells(7, 2).Value = Val(sprDOA_Sheet1.Cells(11, 3).Value)
        sprDEP_Sheet1.Cells(8, 2).Value = Val(sprDOA_Sheet1.Cells(11, 4).Value)
        sprDEP_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(11, 5).Value)
        sprDEP_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(11, 6).Value)
        sprDEP_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(11, 7).Value)

        ' sprDCG uses sprDPM row 18 and sprDOA row 14, the same row 14 that zeroes row 15 in
        ' sprDOA_Change.
        sprDCG_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(18, 1).Value)
        sprDCG_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(18, 2).Value)
        sprDCG_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(18, 3).Value)
        sprDCG_Sheet1.Cells(6, 2).Value = Val(sprDOA_Sheet1.Cells(14, 2).Value)
        sprDCG_Sheet1.Cells(7, 2).Value = Val(sprDOA_Sheet1.Cells(14, 3).Value)
        sprDCG_Sheet1.Cells(8, 2).Value = Val(sprDOA_Sheet1.Cells(14, 4).Value)
        sprDCG_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(14, 5).Value)
        sprDCG_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(14, 6).Value)
        sprDCG_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(14, 7).Value)
    End Sub

    ''' <summary>
    ''' A selection containing a dash is split so that column 0 keeps the text before the first dash
    ''' and column 1 gets the text between the first and second dash, both trimmed. For example, "12
    ''' - Land" becomes "12" and "Land", and "A-B-C" gives "A" and "B". A second close-up on the
    ''' already split cell finds no dash and leaves it unchanged.
    ''' </summary>
    Private Sub sprITR2SchdTR_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim strValue As String
        strValue = ""
        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strValue = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strValue, "-")(1))
        End If
    End Sub

    Private Sub sprSchITR2FAA_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim strValue As String
        strValue = ""
        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strValue = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strValue, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strValue, "-")(1))
        End If
        ' Unlike sprITR2SchdTR, these handlers then move the active cell to column 2 of the same
        ' row, whether or not a split happened.
        sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprSchITR2FA2_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FA2.ComboCloseUp
        Dim strValue As String
        strValue = ""
        If sprSchITR2FA2_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strValue = sprSchITR2FA2_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FA2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strValue, "-")(0))
            sprSchITR2FA2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strValue, "-")(1))
        End If
        sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprSchITR2FA3_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FA3.ComboCloseUp
        Dim strValue As String
        strValue = ""
        If sprSchITR2FA3_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strValue = sprSchITR2FA3_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FA3_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strValue, "-")(0))
            sprSchITR2FA3_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strValue, "-")(1))
        End If
        sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprSchITR2FA4_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FA4.ComboCloseUp
        Dim strValue As String
        strValue = ""
        If sprSchITR2FA4_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strValue = sprSchITR2FA4_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FA4_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strValue, "-")(0))
            sprSchITR2FA4_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strValue, "-")(1))
        End If
        sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprSchITR2FAB_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim strValue As String
        strValue = ""
        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strValue = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strValue, "-")(1))
        End If
        sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprSchITR2FAC_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim strValue As String
        strValue = ""
        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strValue = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strValue, "-")(1))
        End If
        sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprSchITR2FAD_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim strValue As String
        strValue = ""
        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strValue = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strValue, "-")(1))
        End If
        sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprSchITR2FAF_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim strValue As String
        strValue = ""
        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strValue = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strValue, "-")(1))
        End If
        sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' The cursor switches to a wait cursor before WordPrint starts. Any error raised inside
    ''' WordPrint jumps to ErrHand, where it is logged under the label given and reported.
    ''' </summary>
    Private Sub PicPrint_Click(sender As Object, e As EventArgs) Handles PicPrint.Click
        On Error GoTo ErrHand
        Me.Cursor = Cursors.WaitCursor

        WordPrint()
ExitHand:
        Exit Sub
ErrHand:
        Call ClsError.LogError("frmITR3 - PicPreview_Click")
        Call ClsError.ReportErrors()
        ' Resume ExitHand clears the error state and leaves the handler through the normal exit.
        Resume ExitHand
    End Sub


End Class
