Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

' Handlers of frmITR2's events that its code never joined (EVENTS.md), taken from the sibling ITR forms that hold them.
Partial Class frmITR2

    ' From frmITR3 (frmITR3.32.vb).
    Private Sub sprBfCfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        txtLossesOfCrYear.Text = (0)
        ' Row 10 holds the per-column figures. Columns 0 and 1 are not summed.
        For i As Integer = 2 To sprBfCfLosses_Sheet1.NonEmptyColumnCount - 1
            txtLossesOfCrYear.Text = Val(txtLossesOfCrYear.Text) + Val(sprBfCfLosses_Sheet1.Cells(10, i).Value)
        Next
    End Sub

    ' From frmITR3 (frmITR3.35.vb).
    Private Sub sprCGDeduct_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduct.Advance
        If e.AdvanceNext = True Then
            sprCGDeduct_Sheet1.AddRows(sprCGDeduct_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ' From frmITR3 (frmITR3.30.vb).
    Private Sub sprHouseProperty_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        If e.AdvanceNext = True Then
            HPAdvanceNext()
        End If
    End Sub

    ' From frmITR3 (frmITR3.30.vb).
    Private Sub sprITR2CoOwnerProp_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext = True Then
            ' Moving forward past the last cell adds a new row for the next co-owner.
            sprITR2CoOwnerProp_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR317 (frmITR317.53.vb).
    Private Sub sprITR2SchFAB_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ' From frmITR317 (frmITR317.53.vb).
    Private Sub sprITR2SchFAB_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ' From frmITR317 (frmITR317.53.vb).
    Private Sub sprITR2SchFAC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ' From frmITR317 (frmITR317.53.vb).
    Private Sub sprITR2SchFAC_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ' From frmITR317 (frmITR317.53.vb).
    Private Sub sprITR2SchFAD_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ' From frmITR317 (frmITR317.53.vb).
    Private Sub sprITR2SchFAD_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ' From frmITR317 (frmITR317.53.vb).
    Private Sub sprITR2SchFAF_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ' From frmITR317 (frmITR317.53.vb).
    Private Sub sprITR2SchFAF_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ' From frmITR3 (frmITR3.30.vb).
    Private Sub sprITR2SchdFSI_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Exit Sub
        End If
    End Sub

    ' From frmITR3 (frmITR3.30.vb).
    Private Sub sprITR2SchdFSI_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Exit Sub
        End If
    End Sub

    ' From frmITR3 (frmITR3.30.vb).
    Private Sub sprITR2SchdTR_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim strTextVal As String = ""

        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then

            strTextVal = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(1))
        End If

    End Sub

    ' From frmITR317 (frmITR317.53.vb).
    Private Sub sprITR2SchdTR_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim strStateCode As String
        strStateCode = ""
        ' Split on "-" cuts at every dash, so no piece keeps one. Once the cell is split, the next
        ' KeyDown or KeyUp finds no dash and leaves the row alone. Only the first two pieces are
        ' kept, and text after a second dash is dropped.
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            ' The part before the dash goes to column 1 and the part after it stays in column 0.
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If

    End Sub

    ' From frmITR317 (frmITR317.53.vb).
    Private Sub sprITR2SchdTR_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyUp

        Dim strStateCode As String
        strStateCode = ""

        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))

        End If

    End Sub

    ' From frmITR3 (frmITR3.32.vb).
    ''' <summary>
    ''' Only a choice in column 0 sets the rate. Column 1 holds it as a fraction for the tax
    ''' calculation in the Change handler.
    ''' </summary>
    Private Sub sprIncChargebleIT3_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp

        Dim rate As Integer
        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text <> "" Then
            If e.Column = 0 Then
                Select Case sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text

                    Case "111A (STCG on shares where STT paid)"

                        rate = 15

                    Case "115AD (STCG for FIIs on securities where STT not paid)"

                        rate = 30

                    Case "112 proviso (LTCG on listed securities/ units without indexation)"

                        rate = 10

                    Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"

                        rate = 10
                    Case "115AC (LTCG for non-resident on bonds/GDR)"
                        rate = 10

                    Case "115ACA (LTCG for an employee of specified company on GDR)"

                        rate = 10

                    Case "115AD (LTCG for FIIs on securities)"

                        rate = 10

                    Case "115E(b) - Income by way of long term capital gains"

                        rate = 10

                    Case "112 (LTCG on others)"

                        rate = 20

                    Case "115BBDA -Dividend income from domestic company"

                        rate = 10

                    Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"

                        rate = 30

                    Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"

                        rate = 10

                End Select
                ' Integer rate over 100 gives a fraction, e.g. 15 becomes 0.15. Section text that
                ' matches no case leaves rate at 0, so the rate cell becomes 0.
                sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = rate / 100
            End If
        End If
    End Sub

    ' From frmITR3 (frmITR3.37.vb).
    ''' <summary>
    ''' Opens the pop-up detail panel for a button cell in the capital-gains grid. Columns below 4
    ''' hold no buttons and are ignored. The row picks the panel, and on cards 3 and 5 the column
    ''' also picks one of two panels.
    ''' </summary>
    Private Sub sprLTCG_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked

        Dim pnlActivePanel As Panel
        If e.Column < 4 Then Exit Sub
        Select Case e.Row
            Case 11  'GROSS
                pnlActivePanel = pnlLTCG1
            Case 21  'card2
                pnlActivePanel = pnlLTCG2
            Case 31  'card3
                ' Card 3 has two buttons: column 4 opens pnlLTCG31 and column 5 opens pnlLTCG32.
                Select Case e.Column
                    Case 4 : pnlActivePanel = pnlLTCG31
                    Case 5 : pnlActivePanel = pnlLTCG32
                End Select

            Case 36  'card4
                pnlActivePanel = pnlLTCG4
            Case 46  'Card 5
                ' Card 5 follows the same column split as card 3.
                Select Case e.Column
                    Case 4 : pnlActivePanel = pnlLTCG51
                    Case 5 : pnlActivePanel = pnlLTCG52
                End Select
            Case 64  'card 6
                pnlActivePanel = pnlLTCG6
            Case 67  'card 7
                pnlActivePanel = pnlLTCG7
            Case 70  'card 8
                pnlActivePanel = pnlLTCG8
        End Select
        ' Panels 7 and 8 are wider strips shown at a fixed spot. They return early so the
        ' cursor-relative placement below never moves them.
        If pnlActivePanel.Name = "pnlLTCG7" Or pnlActivePanel.Name = "pnlLTCG8" Then
            pnlActivePanel.Size = New Point(749, 90)
            pnlActivePanel.Location = New Point(175, 389)
            pnlActivePanel.Visible = True
            pnlActivePanel.BringToFront()
            Exit Sub
        End If

        ' Every other panel gets the small 230 by 112 size.
        pnlActivePanel.Size = New Point(230, 112)
        ' Places the panel 150 to the left of and 120 above the pointer, so it opens near the
        ' clicked button.
        pnlActivePanel.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
        pnlActivePanel.Visible = True
        pnlActivePanel.BringToFront()

    End Sub

    ' From frmITR317 (frmITR317.53.vb).
    Private Sub sprSchITR2FAA_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim strStateCode As String
        strStateCode = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ' From frmITR3 (frmITR3.32.vb).
    Private Sub txtSITAXTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSITAXTotal.TextChanged
        ' A negative total is shown as zero special-rate tax.
        txtSplRateTax.Text = IIf(Val(txtSITAXTotal.Text) < 0, 0, Val(txtSITAXTotal.Text))
    End Sub

    ' From frmITR3 (frmITR3.32.vb).
    Private Sub txtSchdSITotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchdSITotal.TextChanged
        ' The same total feeds both the schedule total and the special-income field.
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
        txtSplIncome.Text = txtSchdSITotal.Text

    End Sub

    ' From frmITR3 (frmITR3.48.vb).
    Private Sub txtTotalTDS16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTDS16.TextChanged, txtTDS16A.TextChanged, txtSellerTDS.TextChanged
        ' This runs when any of the three TDS boxes changes. Val reads the leading number and
        ' gives 0 for blank text, so "1500", "" and "250" total 1750.
        Me.txtTDSPaid.Text = Val(Me.txtTotalTDS16.Text) + Val(Me.txtTDS16A.Text) + Val(Me.txtSellerTDS.Text)
    End Sub

    ' From frmITR3 (frmITR3.32.vb).
    Private Sub txtTotIncDTANotAppl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        txtRelief91.Text = txtTotIncDTANotAppl.Text
    End Sub

    ' From frmITR3 (frmITR3.31.vb).
    Private Sub txtTotal80GA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal80GA.TextChanged, txtTotal80GB.TextChanged, txtTotal80GC.TextChanged, txtTotal80GD.TextChanged
        ' One handler serves all four section totals; Val turns an empty box into 0.
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    ' From frmITR3 (frmITR3.32.vb).
    Private Sub txtTotalLTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalLTCG.TextChanged, txtTotalCGSTCG.TextChanged
        ' Only a negative LTCG is floored at zero; STCG is added with its sign. For example, STCG
        ' -5000 and LTCG -2000 give -5000.
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + If(Val(txtTotalLTCG.Text) < 0, 0, Val(txtTotalLTCG.Text))
    End Sub

    ' From frmITR317 (frmITR317.48.vb).
    Private Sub txtTotalDeduction_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalDeduction.TextChanged

    End Sub

End Class
