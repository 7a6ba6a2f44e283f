' Handles the ITR-6 entry form's dropdown, text box and grid events and keeps its derived figures
' in step. Choosing a form type picks a saved XML file named from the shared DBPath, intAssesseeNo
' and strAY values with a type suffix. If that file exists its data is loaded; if not, the user
' can keep what is on screen or clear it. Text box handlers recompute tax payable or refund
' whenever an input changes. Grid handlers fill rate-based rows and lock or unlock capital-gains
' rows by residential status.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The four file paths below are rebuilt on every form-type change, so a change to DBPath,
    ''' intAssesseeNo or strAY takes effect at the next selection.
    ''' </summary>
    Dim streReturnFile As String
    Dim streReturnFileRevised As String
    Dim streReturnFileIntimation As String
    Dim streReturnFileDefective As String
    ''' <summary>
    ''' Read only in cboFormType_SelectedIndexChanged, where they are copied into the receipt number
    ''' and return date for the three non-original form types.
    ''' </summary>
    Dim strAckNo As String
    Dim strAckDate As String
    Private Sub cboFormType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFormType.SelectedIndexChanged
        ' The base path has no suffix, and the revised, intimation and defective variants append
        ' "R", "I" and "D". For example, assessee 12 with strAY "X" gives "...\ITR\ITR-6 12 X" and
        ' "...\ITR\ITR-6 12 XR".
        streReturnFile = DBPath & "\ITR\" & "ITR-6 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\" & "ITR-6 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\" & "ITR-6 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\" & "ITR-6 " & intAssesseeNo & " " & strAY & "D"
        If cboFormType.Text = "Revised" Then
            ' Dir returns the file name when the file exists and "" when it does not, so a
            ' non-empty result means saved data for this form type is loaded instead of prompting.
            If Dir(streReturnFileRevised, FileAttribute.Normal) <> "" Then
                Call ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                ' Answering No clears every field before the revised return is keyed in. Yes keeps
                ' the figures already on the form and only relabels their source.
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            ' The return code is forced after either branch, so it holds even when saved data
            ' loaded a different code.
            cboReturnCode.Text = "17"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
            txtAssesseeName.Focus()
            ' Unlike the revised and defective branches, this branch does not set cboReturnCode.
            If Dir(streReturnFileIntimation, FileAttribute.Normal) <> "" Then
                Call ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
            If Dir(streReturnFileDefective, FileAttribute.Normal) <> "" Then
                Call ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            cboReturnCode.Text = "18"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        Else
            ' For any other form type the base file is tried. With no file there is no prompt: the
            ' return type resets to its first entry and the existing figures stay.
            If Dir(streReturnFile, FileAttribute.Normal) <> "" Then
                Call ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                cboReturnType.SelectedIndex = 0
                lblFillFrom.Text = "Filled from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If
    End Sub
    Private Sub sprBusiness_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBusiness.ComboCloseUp
        ' The part after the first "-" in column 7 goes into column 8. For example, "A - B" gives
        ' "B", and "A-B-C" gives "B" because only the second piece of Split is taken. Text with no
        ' dash leaves column 8 unchanged.
        If sprBusiness_Sheet1.Cells(e.Row, 7).Text.Contains("-") = True Then
            sprBusiness_Sheet1.Cells(e.Row, 8).Text = Trim(Split(sprBusiness_Sheet1.Cells(e.Row, 7).Text, "-")(1))
        End If
        ' Focus moves to column 9 whether or not column 8 was filled.
        sprBusiness_Sheet1.SetActiveCell(e.Row, 9)
    End Sub
    Private Sub sprBusiness_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBusiness.MouseDown
        ' Records this grid in the shared activeSpread variable whenever the mouse is pressed on
        ' it.
        activeSpread = sprBusiness
    End Sub
    Private Sub txtGrossTaxPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrossTaxPayable.TextChanged
        ' This and the next handler use the same formula, so editing either input refreshes the
        ' difference. Val reads only the leading number: "" gives 0 and "1,000" gives 1. For
        ' example, 5000 and 1200 give 3800, and the result can be negative.
        txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
    End Sub
    Private Sub txtTaxPaid115JD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPaid115JD.TextChanged
        txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
    End Sub
    Private Sub txtAggregateLiability_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAggregateLiability.TextChanged
        ' The payable and refund lines split one difference by sign, so at most one is non-zero.
        ' For example, liability 5000 and paid 3200 give payable 1800 and refund 0, while paid
        ' 6000 gives payable 0 and refund 1000. Equal values give 0 for both.
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub
    Private Sub txtTotalTaxesPaid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTaxesPaid.TextChanged
        ' This duplicates the liability handler, so a change to either input recalculates both
        ' results.
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub
    Private Sub txtTaxPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPayable.TextChanged
        ' Writing Text inside its own TextChanged handler raises this handler again with the
        ' rounded value. This handler also runs after each recalculation above, so payable and
        ' refund always show the rounded figure.
        txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxPayable.Text)))
    End Sub
    Private Sub txtRefund_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRefund.TextChanged
        txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtRefund.Text)))
    End Sub
    ''' <summary>
    ''' Only the column passed in is recalculated. Row 7 is row 3 times the column's rate, and row 8
    ''' is row 6 times half that rate (0.15/0.075 up to 1/0.5 in column 7). For example, 1000 in row
    ''' 3 of column 1 gives 150. Math.Round uses banker's rounding, so 30 × 0.075 = 2.25 gives 2 and
    ''' 2.5 gives 2. A column outside 1–7 changes nothing.
    ''' </summary>
    Private Sub DPMCalculation(ByVal intCol As Integer)
        If intCol = 1 Then
            sprDPM_Sheet1.Cells(7, 1).Value = Math.Round(sprDPM_Sheet1.Cells(3, 1).Value * 0.15)
            sprDPM_Sheet1.Cells(8, 1).Value = Math.Round(sprDPM_Sheet1.Cells(6, 1).Value * 0.075)
        End If
        If intCol = 2 Then
            sprDPM_Sheet1.Cells(7, 2).Value = Math.Round(sprDPM_Sheet1.Cells(3, 2).Value * 0.3)
            sprDPM_Sheet1.Cells(8, 2).Value = Math.Round(sprDPM_Sheet1.Cells(6, 2).Value * 0.15)
        End If
        If intCol = 3 Then
            sprDPM_Sheet1.Cells(7, 3).Value = Math.Round(sprDPM_Sheet1.Cells(3, 3).Value * 0.4)
            sprDPM_Sheet1.Cells(8, 3).Value = Math.Round(sprDPM_Sheet1.Cells(6, 3).Value * 0.2)
        End If
        If intCol = 4 Then
            sprDPM_Sheet1.Cells(7, 4).Value = Math.Round(sprDPM_Sheet1.Cells(3, 4).Value * 0.5)
            sprDPM_Sheet1.Cells(8, 4).Value = Math.Round(sprDPM_Sheet1.Cells(6, 4).Value * 0.25)
        End If
        If intCol = 5 Then
            sprDPM_Sheet1.Cells(7, 5).Value = Math.Round(sprDPM_Sheet1.Cells(3, 5).Value * 0.6)
            sprDPM_Sheet1.Cells(8, 5).Value = Math.Round(sprDPM_Sheet1.Cells(6, 5).Value * 0.3)
        End If
        If intCol = 6 Then
            sprDPM_Sheet1.Cells(7, 6).Value = Math.Round(sprDPM_Sheet1.Cells(3, 6).Value * 0.8)
            sprDPM_Sheet1.Cells(8, 6).Value = Math.Round(sprDPM_Sheet1.Cells(6, 6).Value * 0.4)
        End If
        If intCol = 7 Then
            sprDPM_Sheet1.Cells(7, 7).Value = Math.Round(sprDPM_Sheet1.Cells(3, 7).Value)
            sprDPM_Sheet1.Cells(8, 7).Value = Math.Round(sprDPM_Sheet1.Cells(6, 7).Value * 0.5)
        End If
    End Sub
    ''' <summary>
    ''' Works the same way as DPMCalculation on the other grid, with row 8 at half the row 7 rate in
    ''' each column. For example, column 5 with 400 in row 3 and 400 in row 6 gives 100 and 50. It
    ''' handles columns 1–6 only, so column 7 or any other value changes nothing.
    ''' </summary>
    Private Sub DOACalculation(ByVal intCol As Integer)
        If intCol = 1 Then
            sprDOA_Sheet1.Cells(7, 1).Value = Math.Round(sprDOA_Sheet1.Cells(3, 1).Value * 0.05)
            sprDOA_Sheet1.Cells(8, 1).Value = Math.Round(sprDOA_Sheet1.Cells(6, 1).Value * 0.025)
        End If
        If intCol = 2 Then
            sprDOA_Sheet1.Cells(7, 2).Value = Math.Round(sprDOA_Sheet1.Cells(3, 2).Value * 0.1)
            sprDOA_Sheet1.Cells(8, 2).Value = Math.Round(sprDOA_Sheet1.Cells(6, 2).Value * 0.05)
        End If
        If intCol = 3 Then
            sprDOA_Sheet1.Cells(7, 3).Value = Math.Round(sprDOA_Sheet1.Cells(3, 3).Value * 1)
            sprDOA_Sheet1.Cells(8, 3).Value = Math.Round(sprDOA_Sheet1.Cells(6, 3).Value * 0.5)
        End If
        If intCol = 4 Then
            sprDOA_Sheet1.Cells(7, 4).Value = Math.Round(sprDOA_Sheet1.Cells(3, 4).Value * 0.1)
            sprDOA_Sheet1.Cells(8, 4).Value = Math.Round(sprDOA_Sheet1.Cells(6, 4).Value * 0.05)
        End If
        If intCol = 5 Then
            sprDOA_Sheet1.Cells(7, 5).Value = Math.Round(sprDOA_Sheet1.Cells(3, 5).Value * 0.25)
            sprDOA_Sheet1.Cells(8, 5).Value = Math.Round(sprDOA_Sheet1.Cells(6, 5).Value * 0.125)
        End If
        If intCol = 6 Then
            sprDOA_Sheet1.Cells(7, 6).Value = Math.Round(sprDOA_Sheet1.Cells(3, 6).Value * 0.2)
            sprDOA_Sheet1.Cells(8, 6).Value = Math.Round(sprDOA_Sheet1.Cells(6, 6).Value * 0.1)
        End If
    End Sub
    Private Sub txtTotalDedcuctionAllowable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalDedcuctionAllowable.TextChanged
        ' The copy goes through Val, so a non-numeric total becomes 0 and any text after the
        ' leading number is dropped.
        txtDeductionChapVIA.Text = Val(txtTotalDedcuctionAllowable.Text)
    End Sub
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' Locking is applied only when a tab is clicked while tab 12 or 13 is selected, and only
        ' for these two exact status texts. Any other status leaves the rows as they were. The
        ' same row sets are locked for "Non-Resident" and unlocked for "Resident", so the two
        ' lists must be kept identical.
        If cboResStatus.Text = "Non-Resident" Then
            If TabControl1.SelectedIndex = 12 Then
                sprSTCG_Sheet1.Rows(29).Locked = True
                sprSTCG_Sheet1.Rows(30).Locked = True
                sprSTCG_Sheet1.Rows(32).Locked = True
                sprSTCG_Sheet1.Rows(34).Locked = True
                sprSTCG_Sheet1.Rows(35).Locked = True
                sprSTCG_Sheet1.Rows(36).Locked = True
                sprSTCG_Sheet1.Rows(37).Locked = True
                sprSTCG_Sheet1.Rows(38).Locked = True
                sprSTCG_Sheet1.Rows(39).Locked = True
                sprSTCG_Sheet1.Rows(40).Locked = True
                sprSTCG_Sheet1.Rows(57).Locked = True
            End If
            If TabControl1.SelectedIndex = 13 Then
                sprLTCG_Sheet1.Rows(40).Locked = True
                sprLTCG_Sheet1.Rows(41).Locked = True
                sprLTCG_Sheet1.Rows(42).Locked = True
                sprLTCG_Sheet1.Rows(43).Locked = True
                sprLTCG_Sheet1.Rows(44).Locked = True
                sprLTCG_Sheet1.Rows(46).Locked = True
                sprLTCG_Sheet1.Rows(47).Locked = True
                sprLTCG_Sheet1.Rows(48).Locked = True
                sprLTCG_Sheet1.Rows(49).Locked = True
                sprLTCG_Sheet1.Rows(50).Locked = True
                sprLTCG_Sheet1.Rows(51).Locked = True
                sprLTCG_Sheet1.Rows(52).Locked = True
                sprLTCG_Sheet1.Rows(53).Locked = True
                sprLTCG_Sheet1.Rows(68).Locked = True
            End If
        ElseIf cboResStatus.Text = "Resident" Then
            If TabControl1.SelectedIndex = 12 Then
                sprSTCG_Sheet1.Rows(29).Locked = False
                sprSTCG_Sheet1.Rows(30).Locked = False
                sprSTCG_Sheet1.Rows(32).Locked = False
                sprSTCG_Sheet1.Rows(34).Locked = False
                sprSTCG_Sheet1.Rows(35).Locked = False
                sprSTCG_Sheet1.Rows(36).Locked = False
                sprSTCG_Sheet1.Rows(37).Locked = False
                sprSTCG_Sheet1.Rows(38).Locked = False
                sprSTCG_Sheet1.Rows(39).Locked = False
                sprSTCG_Sheet1.Rows(40).Locked = False
                sprSTCG_Sheet1.Rows(57).Locked = False
            End If
            If TabControl1.SelectedIndex = 13 Then
                sprLTCG_Sheet1.Rows(40).Locked = False
                sprLTCG_Sheet1.Rows(41).Locked = False
                sprLTCG_Sheet1.Rows(42).Locked = False
                sprLTCG_Sheet1.Rows(43).Locked = False
                sprLTCG_Sheet1.Rows(44).Locked = False
                sprLTCG_Sheet1.Rows(46).Locked = False
                sprLTCG_Sheet1.Rows(47).Locked = False
                sprLTCG_Sheet1.Rows(48).Locked = False
                sprLTCG_Sheet1.Rows(49).Locked = False
                sprLTCG_Sheet1.Rows(50).Locked = False
                sprLTCG_Sheet1.Rows(51).Locked = False
                sprLTCG_Sheet1.Rows(52).Locked = False
                sprLTCG_Sheet1.Rows(53).Locked = False
                sprLTCG_Sheet1.Rows(68).Locked = False
            End If
        End If
    End Sub
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        ' The bounds checks stop navigation at the first and last tabs instead of raising an
        ' out-of-range selection.
        If TabControl1.SelectedIndex > 0 Then TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
    End Sub
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
    End Sub
End Class
