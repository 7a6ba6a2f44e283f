' Event handlers for the form's FarPoint spread grids and a few buttons and text boxes. Advance
' handlers add a row whenever the user moves forward past the end of a sheet. Change handlers
' rebuild totals from the grid rows each time, writing them into text boxes and into the
' form-level fields dblDeduction and dblDeduction1. The sprDPM and sprDOA handlers copy their rows
' 11 and 13 into column 2 of sprDEP and sprDCG. ComboCloseUp handlers either turn the chosen text
' into a rate or split it into two cells. The fill button calls ClearForm and then
' FillFromDataBase, in that order.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
#Region "Directives"
Imports System.Drawing.Color
#End Region
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When navigation moves forward off the edge of the sheet (AdvanceNext True), one row is added
    ''' so entry can go on; moving backward leaves the row count as it is. Each Advance handler
    ''' below follows the same rule for its own sheet.
    ''' </summary>
    Private Sub spr80GC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext = True Then
            Me.spr80GC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext = True Then
            Me.spr80GD_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' Growing sprDeduction here also lets sprDeduction_Change total any rows typed into the new
    ''' space.
    ''' </summary>
    Private Sub sprDeduction_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext = True Then
            Me.sprDeduction_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAdvanceTax_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext = True Then
            Me.sprAdvanceTax_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS16_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16.Advance
        If e.AdvanceNext = True Then
            Me.sprTDS16_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS16A_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext = True Then
            Me.sprTDS16A_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTCS_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext = True Then
            Me.sprTCS_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2CoOwnerProp_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext = True Then
            Me.sprITR2CoOwnerProp_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchdTR_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext = True Then
            Me.sprITR2SchdTR_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext = True Then
            Me.sprITR2SchFAB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext = True Then
            Me.sprITR2SchFAC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext = True Then
            Me.sprITR2SchFAD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext = True Then
            Me.sprITR2SchFAE_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAF_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext = True Then
            Me.sprITR2SchFAF_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' Same row-growing rule, applied to sprSchITR2FAA.
    ''' </summary>
    Private Sub sprSchITR2FAA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext = True Then
            Me.sprSchITR2FAA_Sheet1.RowCount += 1
        End If
    End Sub


    Private Sub sprSch10AA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10AA.Advance
        If e.AdvanceNext = True Then
            Me.sprSch10AA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSch10A_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10A.Advance
        If e.AdvanceNext = True Then
            Me.sprSch10A_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchUD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchUD.Advance
        If e.AdvanceNext = True Then
            Me.sprSchUD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOSOther_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext = True Then
            Me.sprOSOther_Sheet1.RowCount += 1
        End If
    End Sub
    'Fills the Form and the Spreads with the data from the database
    Private Sub PicFillFrmComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click

        ' Any error from clearing or filling jumps to L1, which logs the error, reports it and
        ' resumes at L0 to leave the handler.
        On Error GoTo L1
        Me.Cursor = Cursors.WaitCursor
        ' Clearing first means the fill starts from an empty form, so nothing from earlier entry
        ' stays where the database supplies no value.
        ClearForm()
        FillFromDataBase()
        Me.Cursor = Cursors.Default
        ' The label records where the form's current values came from.
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Drawing.Color.Blue
L0:     Exit Sub
L1:     ClsError.LogError("frmITR416 - PicFillFrmComputation_Click") : ClsError.ReportErrors() : Resume L0

    End Sub
    ''' <summary>
    ''' Both totals are rebuilt from scratch on every cell change: column 5 is summed into
    ''' txtTotalAmtOfShare and column 6 into txtCapitalBalance over rows 0 to NonEmptyRowCount - 1.
    ''' For example, rows holding 100 and 250 in column 5 give 350.
    ''' </summary>
    Private Sub sprSchIFPartenerDetail_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchIFPartenerDetail.Change
        Dim intCtr As Integer
        txtTotalAmtOfShare.Text = ""
        txtCapitalBalance.Text = ""
        For intCtr = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1
            ' The running total is kept in the text box itself; each pass reads it back with Val,
            ' adds the cell (Val gives 0 for blank or non-numeric text) and stores the sum as
            ' text.
            txtTotalAmtOfShare.Text = Val(txtTotalAmtOfShare.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(intCtr, 5).Value)
            txtCapitalBalance.Text = Val(txtCapitalBalance.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(intCtr, 6).Value)
        Next
    End Sub
    Private Sub txtTotalSch10A_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalSch10AA.TextChanged, txtTotalSch10A.TextChanged
        ' Handles TextChanged for both boxes, so editing either one refreshes the sum; for
        ' example, 5000 and 2500 give 7500.
        txtDeduction10A.Text = Val(txtTotalSch10A.Text) + Val(txtTotalSch10AA.Text)
    End Sub
    Private Sub sprDeduction_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
        Dim intCtr As Integer
        ' All totals and both fields are reset before the loops, so each change recomputes them
        ' fully rather than adding to old values.
        txtTotalDeduction.Text = 0
        dblDeduction = 0 : dblDeduction1 = 0
        txtDeductVIAI.Text = 0
        txtDeductVIAII.Text = 0
        For intCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' The trimmed code in column 0 must match a literal exactly to pick a bucket for its
            ' column 2 amount; a code in neither list adds only to txtTotalDeduction.
            Select Case sprDeduction_Sheet1.Cells(intCtr, 0).Text.Trim
                Case "80C", "80CCC", "80CCDEmployeeOrSE", "80CCDEmployer", "80CCD1B", "80CCG", "80D", "80DD", "80DDB", "80E", "80EE", "80G", "80GG", "80GGC", "80TTA", "80U"
                    txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(intCtr, 2).Value)
                Case "80IA", "80IAB", "80IB", "80IC", "80IC/80IE", "80ID", "80JJA", "80RRB", "80QQB"
                    txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(intCtr, 2).Value)
            End Select
            ' txtTotalDeduction sums column 1 for every row, whatever the code, while the two
            ' bucket totals above use column 2.
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(intCtr, 1).Value)
        Next

        ' The second pass splits column 2 amounts into dblDeduction and dblDeduction1. "80CCD1B"
        ' is in the first list but not in this one, so such rows reach txtDeductVIAI and neither
        ' field. For example, 80C with 150000 and 80TTA with 10000 give txtDeductVIAI 160000,
        ' dblDeduction 150000 and dblDeduction1 10000.
        For intCtr = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            Select Case sprDeduction_Sheet1.Cells(intCtr, 0).Text.Trim
                Case "80C", "80CCC", "80CCDEmployeeOrSE", "80CCDEmployer", "80CCG", "80D", "80DD", "80DDB", "80E", "80EE", "80G", "80GG", "80GGC"
                    dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(intCtr, 2).Value)
                Case "80TTA", "80U"
                    dblDeduction1 = dblDeduction1 + Val(sprDeduction_Sheet1.Cells(intCtr, 2).Value)

            End Select

        Next
    End Sub

    ''' <summary>
    ''' After a non-empty choice in column 0, the exact text is mapped to a whole-number percentage
    ''' and column 1 gets it as a fraction. For example, "112 (LTCG on others)" gives 20, which is
    ''' written as 0.2. Text matching no case leaves dblCodeVal at 0, so column 1 becomes 0.
    ''' </summary>
    Private Sub sprIncChargebleIT3_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp
        Dim dblCodeVal As Integer
        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text <> "" Then
            If e.Column = 0 Then
                Select Case sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                    Case "111A (STCG on shares where STT paid)"
                        dblCodeVal = 15
                    Case "115AD (STCG for FIIs on securities where STT not paid)"
                        dblCodeVal = 30
                    Case "112 proviso (LTCG on listed securities/ units without indexation)", "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)", "115AC (LTCG for non-resident on bonds/GDR)", "115ACA (LTCG for an employee of specified company on GDR)", "115AD (LTCG for FIIs on securities)", "115E(b) - Income by way of long term capital gains"
                        dblCodeVal = 10
                    Case "112 (LTCG on others)"
                        dblCodeVal = 20
                    Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                        dblCodeVal = 30
                    Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
                        dblCodeVal = 10
                    Case Else

                End Select
                sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = dblCodeVal / 100
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the co-owner group. BringToFront when showing it puts the group above overlapping
    ''' controls.
    ''' </summary>
    Private Sub cmdDetailsOfCoOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDetailsOfCoOwner.Click
        If grpITR2CoOwnProperty.Visible = False Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.BringToFront()
        Else
            grpITR2CoOwnProperty.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Turns sprDPM's columns into rows of the target sheets. For each column c from 1 to
    ''' NonEmptyColumnCount - 1, row 11 goes to sprDEP(c, 2) and row 13 to sprDCG(c, 2); for
    ''' example, column 3 fills row 3 of both. Column 0 is never copied.
    ''' </summary>
    Private Sub sprDPM_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDPM.Change

        Dim rows As Integer
        Dim intCtr As Integer
        rows = sprDPM_Sheet1.NonEmptyColumnCount - 1
        For intCtr = 1 To rows

            sprDEP_Sheet1.Cells(intCtr, 2).Value = sprDPM_Sheet1.Cells(11, intCtr).Value
        Next intCtr

        rows = sprDPM_Sheet1.NonEmptyColumnCount - 1
        For intCtr = 1 To rows

            sprDCG_Sheet1.Cells(intCtr, 2).Value = sprDPM_Sheet1.Cells(13, intCtr).Value
        Next intCtr
    End Sub
    ''' <summary>
    ''' Columns 1 to 3 of sprDOA go to target rows 10 to 12, and columns 4 to 6 go to rows 14 to 16,
    ''' so row 13 is skipped; for example, column 5 lands in row 15. When sprDPM has enough columns
    ''' to reach these rows, whichever Change handler ran last sets their values.
    ''' </summary>
    Private Sub sprDOA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDOA.Change
        Dim intCtr As Integer
        For intCtr = 1 To 3
            sprDEP_Sheet1.Cells(intCtr + 9, 2).Value = sprDOA_Sheet1.Cells(11, intCtr).Value
            sprDCG_Sheet1.Cells(intCtr + 9, 2).Value = sprDOA_Sheet1.Cells(13, intCtr).Value
        Next
        For intCtr = 4 To 6
            sprDEP_Sheet1.Cells(intCtr + 10, 2).Value = sprDOA_Sheet1.Cells(11, intCtr).Value
            sprDCG_Sheet1.Cells(intCtr + 10, 2).Value = sprDOA_Sheet1.Cells(13, intCtr).Value
        Next

    End Sub

    ''' <summary>
    ''' When the chosen text contains "-", the trimmed part before the first hyphen stays in column
    ''' 0 and the part after it goes to column 1. For example, "AB - Name" becomes "AB" and "Name".
    ''' Any text after a second hyphen is dropped, because only element 1 of the split is used.
    ''' </summary>
    Private Sub sprITR2SchdTR_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim strTemp As String = ""
        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strTemp = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = VB.Trim(Split(strTemp, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = VB.Trim(Split(strTemp, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Uses the same hyphen split as the sprITR2SchdTR handler. The active cell then moves to
    ''' column 2 whether or not a split took place, so entry continues beside the filled cells.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim strTemp As String = ""
        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strTemp = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = VB.Trim(Split(strTemp, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = VB.Trim(Split(strTemp, "-")(1))
        End If
        sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    ''' <summary>
    ''' Bound to sprITR2SchFAB.ComboCloseUp, not to a control matching the method name. It uses the
    ''' same split and the same move to column 2.
    ''' </summary>
    Private Sub sprSchITR2FAB_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim strTemp As String = ""
        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strTemp = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = VB.Trim(Split(strTemp, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = VB.Trim(Split(strTemp, "-")(1))
        End If
        sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

End Class
