' Handles edits on the ITR4 form's grids and text boxes, and builds its printed report. Grid
' Change and ComboCloseUp handlers do one of four things: re-total deductions, look up a tax rate,
' copy a row of one grid into a column of other grids, or split a "code - description" choice into
' two cells. Text box handlers keep derived tax figures in step whenever either of their inputs
' changes. Totals live in text boxes and in form-level fields shared across the partial class, so
' each handler recomputes from scratch instead of adding the latest change. Printing clears this
' assessee's print rows, runs the SaveTablePrint routines, fills every report page and then shows
' the viewer.
#Region "Imports"
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
#End Region

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds all deduction totals on every cell edit. The three text boxes and the two
    ''' form-level doubles are reset to zero first, so each recompute starts clean. The first loop
    ''' accumulates straight into the text boxes, reading each box back through Val as a running
    ''' sum. Column 1 of every row goes into the total deduction whatever its code. Column 2 goes
    ''' into the VIA-I or VIA-II box by code. Rows with an unlisted code add only to the total
    ''' deduction.
    ''' </summary>
    Private Sub sprDeduction_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
150:    Dim i As Integer

160:    txtTotalDeduction.Text = 0
170:    dblDeduction = 0
180:    dblDeduction1 = 0
185:    txtDeductVIAI.Text = 0
190:    txtDeductVIAII.Text = 0

200:    For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
210:        Select Case Trim(sprDeduction_Sheet1.Cells(i, 0).Text)

            ' These fifteen codes, 80C through 80U, add column 2 to the VIA-I box; the codes from
            ' 80IA down add to the VIA-II box. Codes are matched after trimming. Example: rows
            ' 80C=150000, 80TTA=10000 and 80IA=5000 in column 2 give VIA-I 160000 and VIA-II 5000.
            Case "80C"
220:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

230:        Case "80CCC"
240:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

250:        Case "80CCDEmployeeOrSE"
260:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

270:        Case "80CCDEmployer"
280:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

290:        Case "80CCG"
300:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

310:        Case "80D"
320:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

330:        Case "80DD"
340:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

350:        Case "80DDB"
360:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

370:        Case "80E"
380:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

390:        Case "80EE"
400:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

410:        Case "80G"
420:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

430:        Case "80GG"
440:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

450:        Case "80GGC"
460:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

470:        Case "80TTA"
480:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

490:        Case "80U"
500:            txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

510:        Case "80IA"
520:            txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

530:        Case "80IAB"
540:            txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

550:        Case "80IB"
560:            txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

570:        Case "80IC"
580:            txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

590:        Case "80IC/80IE"
600:            txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

610:        Case "80ID"
620:            txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

630:        Case "80JJA"
640:            txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

650:        Case "80RRB"
660:            txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

670:        Case "80QQB"
680:            txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

        End Select

685:        txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)

690:    Next

700:    For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
710:        Select Case Trim(sprDeduction_Sheet1.Cells(i, 0).Text)
            ' Second pass over the same rows, splitting the VIA-I codes between the two shared
            ' doubles. The thirteen codes 80C to 80GGC sum into dblDeduction, and 80TTA and 80U
            ' sum into dblDeduction1. Their sum therefore equals the VIA-I box. With the example
            ' above, dblDeduction is 150000 and dblDeduction1 is 10000.
            Case "80C"
720:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
730:        Case "80CCC"
740:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
750:        Case "80CCDEmployeeOrSE"
760:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
770:        Case "80CCDEmployer"
780:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
790:        Case "80CCG"
800:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
810:        Case "80D"
820:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
830:        Case "80DD"
840:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
850:        Case "80DDB"
860:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
870:        Case "80E"
880:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
890:        Case "80EE"
900:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
910:        Case "80G"
920:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
930:        Case "80GG"
940:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
950:        Case "80GGC"
960:            dblDeduction = dblDeduction + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

            'Chapter VI-A
970:        Case "80TTA"
980:            dblDeduction1 = dblDeduction1 + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
990:        Case "80U"
1000:            dblDeduction1 = dblDeduction1 + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

        End Select
1010:    Next i
    End Sub

    ''' <summary>
    ''' When a choice is closed in column 0, writes the matching rate into column 1 of the same row
    ''' as a fraction. Empty cells and other columns are ignored. The text must match a case
    ''' exactly, since it is not trimmed. A text with no match leaves rateOfTax at its default of 0,
    ''' so column 1 becomes 0.
    ''' </summary>
    Private Sub sprIncChargebleIT3_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp
10:     Dim rateOfTax As Integer

20:     If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text <> "" Then
30:         If e.Column = 0 Then

40:             Select Case sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                ' Rates are whole percentages divided by 100 when stored. For example, this first
                ' case gives 15, written as 0.15.
                Case "111A (STCG on shares where STT paid)"
50:                 rateOfTax = 15
60:             Case "115AD (STCG for FIIs on securities where STT not paid)"
70:                 rateOfTax = 30
80:             Case "112 proviso (LTCG on listed securities/ units without indexation)"
90:                 rateOfTax = 10
100:            Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
110:                rateOfTax = 10
120:            Case "115AC (LTCG for non-resident on bonds/GDR)"
130:                rateOfTax = 10
140:            Case "115ACA (LTCG for an employee of specified company on GDR)"
150:                rateOfTax = 10
160:            Case "115AD (LTCG for FIIs on securities)"
170:                rateOfTax = 10
180:            Case "115E(b) - Income by way of long term capital gains"
190:                rateOfTax = 10
200:            Case "112 (LTCG on others)"
210:                rateOfTax = 20
220:            Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
230:                rateOfTax = 30
240:            Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
250:                rateOfTax = 10

            End Select

260:            sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = rateOfTax / 100
270:        End If
280:    End If
    End Sub

    ''' <summary>
    ''' Toggles the co-owner group box. BringToFront runs only when the box is shown, so it appears
    ''' above any controls it overlaps.
    ''' </summary>
    Private Sub cmdDetailsOfCoOwner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDetailsOfCoOwner.Click
        'Code for CoOwner in ITR2

10:     If grpITR2CoOwnProperty.Visible = False Then
20:         grpITR2CoOwnProperty.Visible = True
30:         grpITR2CoOwnProperty.BringToFront()
40:     Else
50:         grpITR2CoOwnProperty.Visible = False
60:     End If
    End Sub


    ''' <summary>
    ''' Any edit in this grid recopies the whole of its rows 11 and 13. It transposes each row into
    ''' column 2 of the deposit grid and the capital-gains grid, so column i of the source lands on
    ''' row i. Example: with four non-empty columns, source columns 1 to 3 fill target rows 1 to 3.
    ''' Column 0 is never copied.
    ''' </summary>
    Private Sub sprDPM_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDPM.Change
        ' Reused by both loops; each loop starts again from column 1.
        Dim i As Integer

        'copy to deposit value to dividend value
        'to deposit
10:         For i = 1 To sprDPM_Sheet1.NonEmptyColumnCount - 1
15:             sprDEP_Sheet1.Cells(i, 2).Value = sprDPM_Sheet1.Cells(11, i).Value
20:         Next i

        'copy to Capital Gains value to dividend value
        'to deposit
25:     For i = 1 To sprDPM_Sheet1.NonEmptyColumnCount - 1
29:         sprDCG_Sheet1.Cells(i, 2).Value = sprDPM_Sheet1.Cells(13, i).Value
31:     Next i
    End Sub

    ''' <summary>
    ''' Copies source columns 1 to 6 of rows 11 and 13 into column 2 of the deposit and
    ''' capital-gains grids, at fixed target rows. The offsets differ between the two loops, so
    ''' columns 1 to 3 land on rows 10 to 12 and columns 4 to 6 land on rows 14 to 16. Target row 13
    ''' is skipped and left untouched.
    ''' </summary>
    Private Sub sprDOA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDOA.Change
        ' Shared by both fixed-range loops.
        Dim i As Integer

        'copy to deposit value to dividend value
        'to deposit
10:         For i = 1 To 3
15:             sprDEP_Sheet1.Cells(i + 9, 2).Value = sprDOA_Sheet1.Cells(11, i).Value
26:             sprDCG_Sheet1.Cells(i + 9, 2).Value = sprDOA_Sheet1.Cells(13, i).Value
20:         Next i

        'copy to deposit value to dividend value
        'to deposit
30:         For i = 4 To 6
35:             sprDEP_Sheet1.Cells(i + 10, 2).Value = sprDOA_Sheet1.Cells(11, i).Value
46:             sprDCG_Sheet1.Cells(i + 10, 2).Value = sprDOA_Sheet1.Cells(13, i).Value
40:         Next i
    End Sub

#Region "Combo Close up"

    ''' <summary>
    ''' Turns a combo choice such as "AB - Name" into "AB" in column 0 and "Name" in column 1,
    ''' trimming both. Only the pieces before and after the first dash are kept, so "A-B-C" yields
    ''' "A" and "B". Once column 0 holds no dash, closing the combo again leaves the row alone.
    ''' </summary>
    Private Sub sprITR2SchdTR_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
10:     Dim temp As String = ""

15:     If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
20:         temp = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text
25:         sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Split(temp, "-")(0))
30:         sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(temp, "-")(1))
35:     End If
    End Sub

    ''' <summary>
    ''' Same split of a "code - description" choice as the other close-up handlers. Afterwards the
    ''' cursor moves to column 2 of the row, even when no split took place.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
10:     Dim temp As String = ""

15:     If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
20:         temp = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
25:         sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(temp, "-")(0))
30:         sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(temp, "-")(1))
35:     End If
40:     sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Splits the chosen text at its dash into columns 0 and 1, then moves the active cell to
    ''' column 2 of that row.
    ''' </summary>
    Private Sub sprSchITR2FAB_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
10:     Dim temp As String = ""

15:     If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
20:         temp = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
25:         sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(temp, "-")(0))
30:         sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(temp, "-")(1))
35:     End If

40:     sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2)

    End Sub

    ''' <summary>
    ''' Same split-then-advance step, applied to this grid's current row.
    ''' </summary>
    Private Sub sprSchITR2FAC_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
10:     Dim temp As String = ""

15:     If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
20:         temp = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
25:         sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(temp, "-")(0))
30:         sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(temp, "-")(1))
35:     End If

40:     sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2)

    End Sub

    ''' <summary>
    ''' Same split-then-advance step; a choice without a dash is left as picked, but focus still
    ''' moves to column 2.
    ''' </summary>
    Private Sub sprSchITR2FAD_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
10:     Dim temp As String = ""

15:     If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
20:         temp = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
25:         sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(temp, "-")(0))
30:         sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(temp, "-")(1))
35:     End If

40:     sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2)

    End Sub

    ''' <summary>
    ''' Same split-then-advance step for this grid.
    ''' </summary>
    Private Sub sprSchITR2FAF_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
10:     Dim temp As String = ""

15:     If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
20:         temp = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
25:         sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(temp, "-")(0))
30:         sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(temp, "-")(1))
35:     End If

40:     sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2)

    End Sub

#End Region

    ''' <summary>
    ''' Builds a fresh report object from the file in the Report folder under the startup path. It
    ''' deletes existing IT_TablePrint rows for the current assessee number and AY before the
    ''' SaveTablePrint routines run. The page routines then fill the report in order, with the
    ''' subreport filled between pages 7 and 8. Finally the report is handed to the viewer and the
    ''' print form is shown.
    ''' </summary>
    Private Sub PicPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPrint.Click
100:    On Error GoTo ErrHand

110:    Me.Cursor = Cursors.WaitCursor
120:    ReportToPreview = Nothing
130:    ReportToPreview = New ReportClass

140:    ReportToPreview.FileName = Application.StartupPath & "\Report\ITR4-15.rpt"
150:    ReportToPreview.Load(Application.StartupPath & "\Report\ITR4-15.rpt", OpenReportMethod.OpenReportByDefault)

        'Delete the previous entries from IT_TablePrint table
160:    strsql = "Delete From IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
170:    Call RunSql(strsql)

180:    SaveTablePrintIT()
190:    SaveTablePrintTDS1()
200:    SaveTablePrintTDS2()
210:    SaveTablePrintTCS()
220:    SaveTablePrintBankAccount()


230:    PreviewPage1()
240:    PreviewPage2()
250:    PreviewPage3()
260:    PreviewPage4()
270:    PreviewPage5()
280:    PreviewPage6()
290:    PreviewPage7()
300:    PreviewSubreport()
310:    PreviewPage8()
320:    PreviewPage9()
330:    PreviewPage10()
340:    PreviewPage11()
350:    PreviewPage12()
360:    PreviewPage13()
370:    PreviewPage14()
380:    PreviewPage15()
390:    PreviewPage16()
400:    PreviewPage17()
410:    PreviewPage18()
420:    PreviewPage19()
430:    PreviewPage20()
440:    PreviewPage21()

450:    strFormToPrint = "ITR4"
460:    frmReportViewerSrc.CrystalReportViewer1.ReportSource = ReportToPreview

470:    Me.Cursor = System.Windows.Forms.Cursors.Default

480:    frmPrint.Show()

' Normal completion leaves here after restoring the cursor and showing the print form.
ExitHere:
        Exit Sub

' Any runtime error in the steps above jumps here. It logs the error under a fixed label, reports
' it, and then leaves through the common exit, so later pages are not filled.
ErrHand:
        ClsError.LogError("frmITR4 - PicPreview_Click")
        ClsError.ReportErrors()
        ' Resume clears the pending error before leaving the handler.
        Resume ExitHere

    End Sub

    ''' <summary>
    ''' Gross tax payable is the larger of deemed tax and gross tax liability, read through Val so
    ''' blank or non-numeric text counts as 0. Example: deemed 5000 and liability 3000 give 5000.
    ''' This box is also copied to row 0, column 5 of the AMTC grid.
    ''' </summary>
    Private Sub txtdeemedTax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdeemedTax.TextChanged
10:     txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
20:     sprSchAMTC_Sheet1.Cells(0, 5).Value = Val(txtdeemedTax.Text)
    End Sub

    ''' <summary>
    ''' Same maximum as the deemed-tax handler, so either box can change first. This handler copies
    ''' the liability into row 1, column 5 of the AMTC grid.
    ''' </summary>
    Private Sub txtGrossTaxLiability_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrossTaxLiability.TextChanged
10:     txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
20:     sprSchAMTC_Sheet1.Cells(1, 5).Value = Val(txtGrossTaxLiability.Text)
    End Sub

    ''' <summary>
    ''' Splits the difference between liability and taxes paid into either tax payable or refund;
    ''' the other is set to 0. Equal amounts set both to 0. Example: liability 10000 and paid 12500
    ''' give payable 0 and refund 2500.
    ''' </summary>
    Private Sub txtAggregateLiability_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAggregateLiability.TextChanged
10:     txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
15:     txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

    ''' <summary>
    ''' Mirrors the aggregate-liability handler, so payable and refund stay correct whichever of the
    ''' two boxes is edited.
    ''' </summary>
    Private Sub txtTotalTaxesPaid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTaxesPaid.TextChanged
10:     txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
15:     txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub
End Class
