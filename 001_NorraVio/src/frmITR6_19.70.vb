' Keeps the totals on this form in step with user edits, and grows entry sheets as the user moves
' past their last row. The largest handler rebuilds sprPLAccount's column-6 subtotals in the order
' they depend on each other and carries them down to a final figure at row 108. It then pushes two
' results into sprSchBP and sprMAT and reruns sprMAT's own change handler so that sheet's
' dependents follow. Other change handlers total a few cells into a text box or hand off to
' CalculateTotalCG and HPCalculation. The Advance handlers append one row on forward navigation,
' and the upload picture starts a BackgroundWorker whose handlers do their work off the UI thread.
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes every derived cell in column 6 on each edit. Val reads the leading number from
    ''' each value, so blank or non-numeric text counts as 0. Later lines read these results back,
    ''' so each subtotal (rows 13, 32, 40, 50, 54, 58, 80, 86 and 93) must be written before the
    ''' line that uses it. Moving a line earlier would make it sum a stale value.
    ''' </summary>
    Private Sub sprPLAccount_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLAccount.Change
        ' Row 13 is the sum of rows 2 through 12.
        sprPLAccount_Sheet1.Cells(13, 6).Text = Val(sprPLAccount_Sheet1.Cells(2, 6).Value) + Val(sprPLAccount_Sheet1.Cells(3, 6).Value) + Val(sprPLAccount_Sheet1.Cells(4, 6).Value) + Val(sprPLAccount_Sheet1.Cells(5, 6).Value) + Val(sprPLAccount_Sheet1.Cells(6, 6).Value) _
                                               + Val(sprPLAccount_Sheet1.Cells(7, 6).Value) + Val(sprPLAccount_Sheet1.Cells(8, 6).Value) + Val(sprPLAccount_Sheet1.Cells(9, 6).Value) + Val(sprPLAccount_Sheet1.Cells(10, 6).Value) + Val(sprPLAccount_Sheet1.Cells(11, 6).Value) + Val(sprPLAccount_Sheet1.Cells(12, 6).Value)

        ' Row 14 is row 0 plus the row-13 subtotal; for example, 1000 in row 0 and 250 in row 13
        ' give 1250. Row 1 feeds neither total.
        sprPLAccount_Sheet1.Cells(14, 6).Text = Val(sprPLAccount_Sheet1.Cells(0, 6).Value) + Val(sprPLAccount_Sheet1.Cells(13, 6).Value)

        ' Row 32 sums rows 22 to 31, and row 40 sums rows 36 to 39; both are consumed by row 89.
        sprPLAccount_Sheet1.Cells(32, 6).Text = Val(sprPLAccount_Sheet1.Cells(22, 6).Value) + Val(sprPLAccount_Sheet1.Cells(23, 6).Value) + Val(sprPLAccount_Sheet1.Cells(24, 6).Value) + Val(sprPLAccount_Sheet1.Cells(25, 6).Value) +
         Val(sprPLAccount_Sheet1.Cells(26, 6).Value) + Val(sprPLAccount_Sheet1.Cells(27, 6).Value) + Val(sprPLAccount_Sheet1.Cells(28, 6).Value) + Val(sprPLAccount_Sheet1.Cells(29, 6).Value) + Val(sprPLAccount_Sheet1.Cells(30, 6).Value) + Val(sprPLAccount_Sheet1.Cells(31, 6).Value)

        sprPLAccount_Sheet1.Cells(40, 6).Text = Val(sprPLAccount_Sheet1.Cells(36, 6).Value) + Val(sprPLAccount_Sheet1.Cells(37, 6).Value) + Val(sprPLAccount_Sheet1.Cells(38, 6).Value) + Val(sprPLAccount_Sheet1.Cells(39, 6).Value)

        ' Rows 50, 54 and 58 each add the two rows directly above them.
        sprPLAccount_Sheet1.Cells(50, 6).Text = Val(sprPLAccount_Sheet1.Cells(49, 6).Value) + Val(sprPLAccount_Sheet1.Cells(48, 6).Value)
        sprPLAccount_Sheet1.Cells(54, 6).Text = Val(sprPLAccount_Sheet1.Cells(53, 6).Value) + Val(sprPLAccount_Sheet1.Cells(52, 6).Value)
        sprPLAccount_Sheet1.Cells(58, 6).Text = Val(sprPLAccount_Sheet1.Cells(57, 6).Value) + Val(sprPLAccount_Sheet1.Cells(56, 6).Value)

        ' Row 80 sums rows 71 to 79, and row 86 sums rows 83 to 85.
        sprPLAccount_Sheet1.Cells(80, 6).Text = Val(sprPLAccount_Sheet1.Cells(71, 6).Value) + Val(sprPLAccount_Sheet1.Cells(72, 6).Value) + Val(sprPLAccount_Sheet1.Cells(73, 6).Value) +
        Val(sprPLAccount_Sheet1.Cells(74, 6).Value) + Val(sprPLAccount_Sheet1.Cells(75, 6).Value) + Val(sprPLAccount_Sheet1.Cells(76, 6).Value) + Val(sprPLAccount_Sheet1.Cells(77, 6).Value) + Val(sprPLAccount_Sheet1.Cells(78, 6).Value) + Val(sprPLAccount_Sheet1.Cells(79, 6).Value)

        sprPLAccount_Sheet1.Cells(86, 6).Text = Val(sprPLAccount_Sheet1.Cells(83, 6).Value) + Val(sprPLAccount_Sheet1.Cells(84, 6).Value) + Val(sprPLAccount_Sheet1.Cells(85, 6).Value)

        ' Row 89 is row 14 minus the sum of rows 15 to 20, the subtotals 32, 40, 50, 54, 58, 80
        ' and 86, and the single rows 41 to 46, 59 to 69, 81 to 82 and 87 to 88. The rows behind
        ' each subtotal (for example rows 22 to 31) are not added again, so only their totals are
        ' subtracted.
        sprPLAccount_Sheet1.Cells(89, 6).Text = Val(sprPLAccount_Sheet1.Cells(14, 6).Value) -
            (Val(sprPLAccount_Sheet1.Cells(15, 6).Value) + Val(sprPLAccount_Sheet1.Cells(16, 6).Value) + Val(sprPLAccount_Sheet1.Cells(17, 6).Value) + Val(sprPLAccount_Sheet1.Cells(18, 6).Value) +
            Val(sprPLAccount_Sheet1.Cells(19, 6).Value) + Val(sprPLAccount_Sheet1.Cells(20, 6).Value) + Val(sprPLAccount_Sheet1.Cells(32, 6).Value) + Val(sprPLAccount_Sheet1.Cells(40, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(41, 6).Value) + Val(sprPLAccount_Sheet1.Cells(42, 6).Value) + Val(sprPLAccount_Sheet1.Cells(43, 6).Value) + Val(sprPLAccount_Sheet1.Cells(44, 6).Value) + Val(sprPLAccount_Sheet1.Cells(45, 6).Value) + Val(sprPLAccount_Sheet1.Cells(46, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(50, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(54, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(58, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(59, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(60, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(61, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(62, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(63, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(64, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(65, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(66, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(67, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(68, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(69, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(80, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(81, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(82, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(86, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(87, 6).Value) +
             Val(sprPLAccount_Sheet1.Cells(88, 6).Value))

        ' Row 93 adds rows 91 and 92.
        sprPLAccount_Sheet1.Cells(93, 6).Text = Val(sprPLAccount_Sheet1.Cells(92, 6).Value) + Val(sprPLAccount_Sheet1.Cells(91, 6).Value)
        ' Row 95 is row 89 less row 93 and row 94; with 500, 100 and 50, row 95 becomes 350.
        sprPLAccount_Sheet1.Cells(95, 6).Text = Val(sprPLAccount_Sheet1.Cells(89, 6).Value) - Val(sprPLAccount_Sheet1.Cells(93, 6).Value) - Val(sprPLAccount_Sheet1.Cells(94, 6).Value)
        ' Row 98 is row 95 less rows 96 and 97, and row 100 then adds row 99 back.
        sprPLAccount_Sheet1.Cells(98, 6).Text = Val(sprPLAccount_Sheet1.Cells(95, 6).Value) - Val(sprPLAccount_Sheet1.Cells(96, 6).Value) - Val(sprPLAccount_Sheet1.Cells(97, 6).Value)
        sprPLAccount_Sheet1.Cells(100, 6).Text = Val(sprPLAccount_Sheet1.Cells(98, 6).Value) + Val(sprPLAccount_Sheet1.Cells(99, 6).Value)

        ' Row 107 sums rows 102 to 106, and row 108 subtracts it from row 100, the last figure in
        ' the chain.
        sprPLAccount_Sheet1.Cells(107, 6).Text = Val(sprPLAccount_Sheet1.Cells(102, 6).Value) + Val(sprPLAccount_Sheet1.Cells(103, 6).Value) + Val(sprPLAccount_Sheet1.Cells(104, 6).Value) + Val(sprPLAccount_Sheet1.Cells(105, 6).Value) + Val(sprPLAccount_Sheet1.Cells(106, 6).Value)
        sprPLAccount_Sheet1.Cells(108, 6).Text = Val(sprPLAccount_Sheet1.Cells(100, 6).Value) - Val(sprPLAccount_Sheet1.Cells(107, 6).Value)

        ' sprSchBP row 41, column 5 is overwritten only when blnAutoCalculate is True, with row 94
        ' here plus row 94, column 5 of sprIndPL. Otherwise that cell keeps its current value.
        If blnAutoCalculate = True Then
            sprSchBP_Sheet1.Cells(41, 5).Value = Val(sprPLAccount_Sheet1.Cells(94, 6).Value) + Val(sprIndPL_Sheet1.Cells(94, 5).Value)
        End If

        ' sprMAT row 0, column 4 is refreshed on every edit from row 98 of both sheets. The direct
        ' call to sprMAT_Change passes Nothing for both arguments, so that handler's recalculation
        ' runs without a real edit event.
        sprMAT_Sheet1.Cells(0, 4).Value = Val(sprPLAccount_Sheet1.Cells(98, 6).Value) + Val(sprIndPL_Sheet1.Cells(98, 5).Value)
        sprMAT_Change(Nothing, Nothing)

    End Sub
    Private Sub sprSetoffBfLosses_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        ' Adds row 15 of columns 2, 3 and 4 and shows the numeric result in the text box; for
        ' example, 100, 0 and 40 give 140.
        txtBfLossesSetOff.Text = Val(Val(sprSetoffBfLosses_Sheet1.Cells(15, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(15, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(15, 4).Value))
    End Sub

    ''' <summary>
    ''' Any edit in this sheet recomputes through CalculateTotalCG rather than touching cells here.
    ''' </summary>
    Private Sub sprSTCG_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        CalculateTotalCG()
    End Sub
    ''' <summary>
    ''' AdvanceNext is True when navigation moves forward off the last cell. Appending one row then
    ''' lets entry continue, while moving backward leaves the row count alone. The handlers below
    ''' apply the same rule to their own sheets.
    ''' </summary>
    Private Sub sprSchBA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprTenantDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTenantDetails.Advance
        If e.AdvanceNext = True Then
            sprTenantDetails_Sheet1.RowCount = sprTenantDetails_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub sprITR2SchdFSI_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If e.AdvanceNext = True Then
            sprITR2SchdFSI_Sheet1.RowCount = sprITR2SchdFSI_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub sprITR2SchFAB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAB_Sheet1.RowCount = sprITR2SchFAB_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub sprITR2SchFAC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAC_Sheet1.RowCount = sprITR2SchFAC_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub sprITR2SchFAD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAD_Sheet1.RowCount = sprITR2SchFAD_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub sprITR2SchFAE_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAE_Sheet1.RowCount = sprITR2SchFAE_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub sprITR2SchFAF_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAF_Sheet1.RowCount = sprITR2SchFAF_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub sprITR2SchFAG_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAG_Sheet1.RowCount = sprITR2SchFAG_Sheet1.RowCount + 1
        End If
    End Sub
    ''' <summary>
    ''' Uses the same row-append rule for sprSchITR2FAA. The trailing 1 in the method name does not
    ''' matter, because the Handles clause decides which event it serves.
    ''' </summary>
    Private Sub sprSchITR2FAA_Advance1(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext = True Then
            sprSchITR2FAA_Sheet1.RowCount = sprSchITR2FAA_Sheet1.RowCount + 1
        End If
    End Sub
    ''' <summary>
    ''' A new BackgroundWorker is built on every click. bwDitLogin_DoWork runs on a thread-pool
    ''' thread so the form stays responsive, and bwDitLogin_RunWorkerCompleted is raised once that
    ''' work finishes.
    ''' </summary>
    Private Sub PicUploadReturn_Click(sender As System.Object, e As System.EventArgs) Handles PicUploadReturn.Click
        Dim bwDitLogin As New System.ComponentModel.BackgroundWorker
        AddHandler bwDitLogin.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler bwDitLogin.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted
        bwDitLogin.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Unlike the other Advance handlers, forward navigation is handed to HPAdvanceNext instead of
    ''' appending a row here.
    ''' </summary>
    Private Sub sprHouseProperty_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        If e.AdvanceNext = True Then
            HPAdvanceNext()
        End If
    End Sub
    Private Sub sprHouseProperty_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        ' Edits in column 0 skip HPCalculation, while an edit in any other column recalculates
        ' that column alone.
        If e.Column > 0 Then
            HPCalculation(e.Column)
        End If
        ' This check runs for every edit, column 0 included. When row 4 of the edited column holds
        ' False, row 5 of that column is forced to 1.
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub

End Class
