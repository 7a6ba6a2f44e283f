' Partial form class that keeps derived figures on an income tax return screen in step with user
' input, spread over plain text boxes and FarPoint spreadsheet grids. Text-box handlers add four
' entries into a total box. Grid Change handlers rebuild derived cells: the land schedules work
' column by column and then call CalculateTotalCG, while the 112A and 115AD grids are summed row
' by row into text boxes whose rounded totals are copied into fixed rows of sprLTCG before
' sprLTCG_Change is run. For 112A, EditChange first fills a row's derived columns through
' Cal_Capital112A. Advance handlers add rows, and ComboCloseUp handlers reshade cells for the
' chosen row.
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.Rendering
Imports Syncfusion.OfficeChart
Imports System.ComponentModel
Imports System.Drawing.Color
Imports FarPoint.Win.Spread

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

#Region "Login to Income Tax Portal"

    Private Sub bwDitLogin_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)

    End Sub

#End Region

#Region "Chapter VIA"

    'Cash Donation for 80G Donation 

    Private Sub txtCashDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtCashDonationA.TextChanged, txtCashDonationB.TextChanged, txtCashDonationC.TextChanged, txtCashDonationd.TextChanged
        ' Val takes the leading number of each text and yields 0 for blank or non-numeric text, so
        ' empty boxes count as zero: "100", "", "25abc", "x" gives 100 + 0 + 25 + 0 = 125. The
        ' Double sum is turned back into text implicitly, and any of the four boxes changing
        ' redoes the whole sum.
        txtTotalCashDonat80G.Text = Val(txtCashDonationA.Text) + Val(txtCashDonationB.Text) + Val(txtCashDonationC.Text) + Val(txtCashDonationd.Text)
    End Sub

    'Other than Cash Donation for 80G Donation 

    Private Sub txtOthDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtOthDonationA.TextChanged, txtOthDonationB.TextChanged, txtOthDonationC.TextChanged, txtOthDonationD.TextChanged
        ' Same four-box Val sum as the cash total, so blank or non-numeric entries count as 0.
        txtTotalOthDonat80G.Text = Val(txtOthDonationA.Text) + Val(txtOthDonationB.Text) + Val(txtOthDonationC.Text) + Val(txtOthDonationD.Text)
    End Sub

    'Total Amount for 80G Donation 

    Private Sub txtAmtDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtAmtDonationA.TextChanged, txtAmtDonationB.TextChanged, txtAmtDonationC.TextChanged, txtAmtDonationD.TextChanged
        ' Recomputed in full whenever any of the four amount boxes changes, not adjusted by the
        ' changed value alone.
        txtTotalDonations.Text = Val(txtAmtDonationA.Text) + Val(txtAmtDonationB.Text) + Val(txtAmtDonationC.Text) + Val(txtAmtDonationD.Text)
    End Sub

    'Total EligibleAmount for 80G Donation

    Private Sub txtELgAmtDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtELgAmtDonationA.TextChanged, txtELgAmtDonationB.TextChanged, txtELgAmtDonationC.TextChanged, txtELgAmtDonationD.TextChanged
        ' Eligible amounts are added as typed; no cap or ratio is applied here.
        txtTotalElgDonation.Text = Val(txtELgAmtDonationA.Text) + Val(txtELgAmtDonationB.Text) + Val(txtELgAmtDonationC.Text) + Val(txtELgAmtDonationD.Text)
    End Sub

#End Region

#Region "Schedule 112A"

    Private Sub sprSTCGLand_Change(sender As Object, e As ChangeEventArgs) Handles sprSTCGLand.Change
        ' Columns 0 to 3 are never recomputed, and columns run up to NonEmptyColumnCount - 1, so a
        ' blank column in between still gets derived values written into it.
        For i = 4 To sprSTCGLand_Sheet1.NonEmptyColumnCount - 1
            ' Row 9 must be filled before row 10 reads it, and row 10 before rows 11 and 12 are
            ' compared.
            sprSTCGLand_Sheet1.Cells(9, i).Value = Val(sprSTCGLand_Sheet1.Cells(6, i).Value) + Val(sprSTCGLand_Sheet1.Cells(7, i).Value) + Val(sprSTCGLand_Sheet1.Cells(8, i).Value)
            sprSTCGLand_Sheet1.Cells(10, i).Value = Val(sprSTCGLand_Sheet1.Cells(4, i).Value) - Val(sprSTCGLand_Sheet1.Cells(9, i).Value)
            ' Row 12 is row 10 less row 11, floored at 0 only when row 11 is positive and larger.
            ' With row 4 = 1000 and rows 6 to 8 = 200, 100, 50, row 10 is 650; row 11 = 700 gives
            ' 0, row 11 = 300 gives 350. When row 11 is 0 a negative row 10 passes through
            ' unchanged.
            If Val(sprSTCGLand_Sheet1.Cells(11, i).Value) > 0 And Val(sprSTCGLand_Sheet1.Cells(11, i).Value) > Val(sprSTCGLand_Sheet1.Cells(10, i).Value) Then
                sprSTCGLand_Sheet1.Cells(12, i).Value = 0
            Else
                sprSTCGLand_Sheet1.Cells(12, i).Value = Val(sprSTCGLand_Sheet1.Cells(10, i).Value) - Val(sprSTCGLand_Sheet1.Cells(11, i).Value)
            End If
        Next

        ' Runs after every column has been refreshed, so the totals it reads are current.
        Call CalculateTotalCG()
    End Sub

    Private Sub sprLTCGLand_Change(sender As Object, e As ChangeEventArgs) Handles sprLTCGLand.Change
        ' Same row layout and rules as the short-term land grid: row 9 sums rows 6 to 8, row 10 is
        ' row 4 less row 9, row 12 is row 10 less row 11 or 0.
        For i = 4 To sprLTCGLand_Sheet1.NonEmptyColumnCount - 1
            sprLTCGLand_Sheet1.Cells(9, i).Value = Val(sprLTCGLand_Sheet1.Cells(6, i).Value) + Val(sprLTCGLand_Sheet1.Cells(7, i).Value) + Val(sprLTCGLand_Sheet1.Cells(8, i).Value)
            sprLTCGLand_Sheet1.Cells(10, i).Value = Val(sprLTCGLand_Sheet1.Cells(4, i).Value) - Val(sprLTCGLand_Sheet1.Cells(9, i).Value)
            If Val(sprLTCGLand_Sheet1.Cells(11, i).Value) > 0 And Val(sprLTCGLand_Sheet1.Cells(11, i).Value) > Val(sprLTCGLand_Sheet1.Cells(10, i).Value) Then
                sprLTCGLand_Sheet1.Cells(12, i).Value = 0
            Else
                sprLTCGLand_Sheet1.Cells(12, i).Value = Val(sprLTCGLand_Sheet1.Cells(10, i).Value) - Val(sprLTCGLand_Sheet1.Cells(11, i).Value)
            End If
        Next

        Call CalculateTotalCG()
    End Sub
#End Region

#Region "GST"

    Private Sub sprGST_Advance(sender As Object, e As AdvanceEventArgs) Handles sprGST.Advance
        ' AdvanceNext is true when the user moves forward past the last cell, so one empty row is
        ' added and entry can go on; moving backward adds nothing.
        If e.AdvanceNext Then
            sprGST_Sheet1.RowCount += 1
        End If
    End Sub
#End Region

#Region "EmtDTAA 89A"

    Private Sub sprEmtDTAA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprEmtDTAA.Advance
        ' Same grow-by-one-row rule as the GST grid.
        If e.AdvanceNext Then
            sprEmtDTAA_Sheet1.RowCount += 1
        End If
    End Sub

#End Region

#Region "TDS"

    Private Sub sprTDS16A_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS16A.ComboCloseUp
        ' Exact text match on column 0 of the edited row only; any other choice, blank included,
        ' falls to the Else branch. Only background colours change: grey for columns 5, 9, 10 and
        ' 11 and white for 6 and 7 under this choice, swapped otherwise. No cell is locked.
        If sprTDS16A_Sheet1.Cells(e.Row, 0).Text = "O - Other PAN" Then
            sprTDS16A_Sheet1.Cells(e.Row, 5).BackColor = FromArgb(224, 224, 224)
            sprTDS16A_Sheet1.Cells(e.Row, 9).BackColor = FromArgb(224, 224, 224)
            sprTDS16A_Sheet1.Cells(e.Row, 10).BackColor = FromArgb(224, 224, 224)
            sprTDS16A_Sheet1.Cells(e.Row, 11).BackColor = FromArgb(224, 224, 224)

            sprTDS16A_Sheet1.Cells(e.Row, 6).BackColor = White
            sprTDS16A_Sheet1.Cells(e.Row, 7).BackColor = White
        Else
            sprTDS16A_Sheet1.Cells(e.Row, 5).BackColor = White
            sprTDS16A_Sheet1.Cells(e.Row, 9).BackColor = White
            sprTDS16A_Sheet1.Cells(e.Row, 10).BackColor = White
            sprTDS16A_Sheet1.Cells(e.Row, 11).BackColor = White

            sprTDS16A_Sheet1.Cells(e.Row, 6).BackColor = FromArgb(224, 224, 224)
            sprTDS16A_Sheet1.Cells(e.Row, 7).BackColor = FromArgb(224, 224, 224)
        End If
    End Sub


    Private Sub sprTDS26QB_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS26QB.ComboCloseUp
        ' Same shading rule as the 16A grid, with the same exact text match on column 0.
        If sprTDS26QB_Sheet1.Cells(e.Row, 0).Text = "O - Other PAN" Then
            sprTDS26QB_Sheet1.Cells(e.Row, 5).BackColor = FromArgb(224, 224, 224)
            sprTDS26QB_Sheet1.Cells(e.Row, 9).BackColor = FromArgb(224, 224, 224)
            sprTDS26QB_Sheet1.Cells(e.Row, 10).BackColor = FromArgb(224, 224, 224)
            sprTDS26QB_Sheet1.Cells(e.Row, 11).BackColor = FromArgb(224, 224, 224)

            sprTDS26QB_Sheet1.Cells(e.Row, 6).BackColor = White
            sprTDS26QB_Sheet1.Cells(e.Row, 7).BackColor = White
        Else
            sprTDS26QB_Sheet1.Cells(e.Row, 5).BackColor = White
            sprTDS26QB_Sheet1.Cells(e.Row, 9).BackColor = White
            sprTDS26QB_Sheet1.Cells(e.Row, 10).BackColor = White
            sprTDS26QB_Sheet1.Cells(e.Row, 11).BackColor = White

            sprTDS26QB_Sheet1.Cells(e.Row, 6).BackColor = FromArgb(224, 224, 224)
            sprTDS26QB_Sheet1.Cells(e.Row, 7).BackColor = FromArgb(224, 224, 224)
        End If
    End Sub


#End Region

#Region "112A"

    Private Sub sprCG112A_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCG112A.Advance
        ' Adds one row when the user moves forward past the end, as in the GST grid.
        If e.AdvanceNext Then
            sprCG112A_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprCG112A_Change(sender As Object, e As ChangeEventArgs) Handles sprCG112A.Change
        ' Totals are cleared to "" because Val("") is 0, so the first loop step starts every sum
        ' from zero.
        txtSaleValue112A.Text = ""
        txtCostAcqWithoutIndx112A.Text = ""
        txtAcquisitionCost112A.Text = ""
        txtLTCGBeforelowerB1B2112A.Text = ""
        txtFairMktValueCapAst112A.Text = ""
        txtFullValueConsdr112A.Text = ""
        txtCostImprvWithoutIndx112A.Text = ""
        txtExpExclCnctTransfer112A.Text = ""
        txtDeductions112A.Text = ""
        txtBalance112A.Text = ""
        ' Only rows 0 to NonEmptyRowCount - 1 are summed, and the Int16 counter limits this to
        ' 32767 rows. Column 8 is not summed.
        For intRow As Int16 = 0 To sprCG112A_Sheet1.NonEmptyRowCount - 1
            txtSaleValue112A.Text = Val(txtSaleValue112A.Text) + Val(sprCG112A_Sheet1.Cells(intRow, 4).Value)
            txtCostAcqWithoutIndx112A.Text = Val(txtCostAcqWithoutIndx112A.Text) + Val(sprCG112A_Sheet1.Cells(intRow, 5).Value)
            txtAcquisitionCost112A.Text = Val(txtAcquisitionCost112A.Text) + Val(sprCG112A_Sheet1.Cells(intRow, 6).Value)
            txtLTCGBeforelowerB1B2112A.Text = Val(txtLTCGBeforelowerB1B2112A.Text) + Val(sprCG112A_Sheet1.Cells(intRow, 7).Value)
            txtFairMktValueCapAst112A.Text = Val(txtFairMktValueCapAst112A.Text) + Val(sprCG112A_Sheet1.Cells(intRow, 9).Value)
            txtFullValueConsdr112A.Text = Val(txtFullValueConsdr112A.Text) + Val(sprCG112A_Sheet1.Cells(intRow, 10).Value)
            txtCostImprvWithoutIndx112A.Text = Val(txtCostImprvWithoutIndx112A.Text) + Val(sprCG112A_Sheet1.Cells(intRow, 11).Value)
            txtExpExclCnctTransfer112A.Text = Val(txtExpExclCnctTransfer112A.Text) + Val(sprCG112A_Sheet1.Cells(intRow, 12).Value)
            txtDeductions112A.Text = Val(txtDeductions112A.Text) + Val(sprCG112A_Sheet1.Cells(intRow, 13).Value)
            txtBalance112A.Text = Val(txtBalance112A.Text) + Val(sprCG112A_Sheet1.Cells(intRow, 14).Value)
        Next
        'Computation Schedule
        sprLTCG_Sheet1.Cells(27, 4).Value = Math.Round(Val(txtSaleValue112A.Text))
        ' Math.Round without a mode rounds halves to even, so 1234.5 becomes 1234 and 1235.5
        ' becomes 1236. Rows 29 and 30 both take the cost-without-indexation total.
        sprLTCG_Sheet1.Cells(29, 4).Value = Math.Round(Val(txtCostAcqWithoutIndx112A.Text))
        sprLTCG_Sheet1.Cells(30, 4).Value = Math.Round(Val(txtCostAcqWithoutIndx112A.Text))
        sprLTCG_Sheet1.Cells(31, 4).Value = Math.Round(Val(txtLTCGBeforelowerB1B2112A.Text))
        sprLTCG_Sheet1.Cells(32, 4).Value = Math.Round(Val(txtFairMktValueCapAst112A.Text))
        sprLTCG_Sheet1.Cells(33, 4).Value = Math.Round(Val(txtFullValueConsdr112A.Text))
        sprLTCG_Sheet1.Cells(34, 4).Value = Math.Round(Val(txtCostImprvWithoutIndx112A.Text))
        sprLTCG_Sheet1.Cells(35, 4).Value = Math.Round(Val(txtExpExclCnctTransfer112A.Text))
        ' Called directly with Nothing for both arguments, so that handler must not read sender or
        ' e.
        sprLTCG_Change(Nothing, Nothing)
    End Sub
    Private Sub sprCG112A_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprCG112A.EditChange
        ' Recomputes only the row being edited; the grid totals are rebuilt in sprCG112A_Change.
        Cal_Capital112A(e.Row)
    End Sub
    ''' <summary>
    ''' Fills one row's derived columns from its inputs. Column 4 is columns 2 × 3, column 10 copies
    ''' it, column 9 is columns 2 × 8, column 7 is the smaller of columns 9 and 4, column 5 is the
    ''' larger of columns 7 and 6, column 13 is columns 11 + 12 + 5, and column 14 is column 4 less
    ''' column 13. Each cell reads ones set above it, so the order of steps matters. Example: 100 ×
    ''' 50 = 5000, 100 × 60 = 6000, min 5000, max with 4000 is 5000, plus 0 and 20 is 5020, balance
    ''' -20.
    ''' </summary>
    Private Sub Cal_Capital112A(ByVal intRow As Int16)

        sprCG112A_Sheet1.Cells(intRow, 4).Value = Math.Round(Val(sprCG112A_Sheet1.Cells(intRow, 2).Value) * Val(sprCG112A_Sheet1.Cells(intRow, 3).Value), 2)
        sprCG112A_Sheet1.Cells(intRow, 10).Value = CDbl(Val(sprCG112A_Sheet1.Cells(intRow, 4).Value))
        sprCG112A_Sheet1.Cells(intRow, 9).Value = Math.Round(Val(sprCG112A_Sheet1.Cells(intRow, 2).Value) * Val(sprCG112A_Sheet1.Cells(intRow, 8).Value), 2)
        sprCG112A_Sheet1.Cells(intRow, 7).Value = IIf(Val(sprCG112A_Sheet1.Cells(intRow, 9).Value) > Val(sprCG112A_Sheet1.Cells(intRow, 4).Value), Val(sprCG112A_Sheet1.Cells(intRow, 4).Value), Val(sprCG112A_Sheet1.Cells(intRow, 9).Value))
        sprCG112A_Sheet1.Cells(intRow, 5).Value = IIf(Val(sprCG112A_Sheet1.Cells(intRow, 7).Value) < Val(sprCG112A_Sheet1.Cells(intRow, 6).Value), Val(sprCG112A_Sheet1.Cells(intRow, 6).Value), Val(sprCG112A_Sheet1.Cells(intRow, 7).Value))
        sprCG112A_Sheet1.Cells(intRow, 13).Value = Math.Round(CDbl(Val(sprCG112A_Sheet1.Cells(intRow, 11).Value)) + Val(sprCG112A_Sheet1.Cells(intRow, 12).Value) + Val(sprCG112A_Sheet1.Cells(intRow, 5).Value), 2)
        sprCG112A_Sheet1.Cells(intRow, 14).Value = Math.Round(CDbl(Val(sprCG112A_Sheet1.Cells(intRow, 4).Value)) - CDbl(Val(sprCG112A_Sheet1.Cells(intRow, 13).Value)), 2)
    End Sub
#End Region

#Region "115AD"

    Private Sub sprCG115AD_Change(sender As Object, e As ChangeEventArgs) Handles sprCG115AD.Change
        ' Same clear-then-sum pattern as 112A, with the same column-to-total mapping.
        txtSaleValue115AD.Text = ""
        txtCostAcqWithoutIndx115AD.Text = ""
        txtAcquisitionCost115AD.Text = ""
        txtLTCGBeforelowerB1B2115AD.Text = ""
        txtFairMktValueCapAst115AD.Text = ""
        txtFullValueConsdr115AD.Text = ""
        txtCostImprvWithoutIndx115AD.Text = ""
        txtExpExclCnctTransfer115AD.Text = ""
        txtDeductions115AD.Text = ""
        txtBalance115AD.Text = ""
        ' Row values are read as stored in the grid; nothing in this handler recomputes a row's
        ' derived columns.
        For intRow As Int16 = 0 To sprCG115AD_Sheet1.NonEmptyRowCount - 1
            txtSaleValue115AD.Text = Val(txtSaleValue115AD.Text) + Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value)
            txtCostAcqWithoutIndx115AD.Text = Val(txtCostAcqWithoutIndx115AD.Text) + Val(sprCG115AD_Sheet1.Cells(intRow, 5).Value)
            txtAcquisitionCost115AD.Text = Val(txtAcquisitionCost115AD.Text) + Val(sprCG115AD_Sheet1.Cells(intRow, 6).Value)
            txtLTCGBeforelowerB1B2115AD.Text = Val(txtLTCGBeforelowerB1B2115AD.Text) + Val(sprCG115AD_Sheet1.Cells(intRow, 7).Value)
            txtFairMktValueCapAst115AD.Text = Val(txtFairMktValueCapAst115AD.Text) + Val(sprCG115AD_Sheet1.Cells(intRow, 9).Value)
            txtFullValueConsdr115AD.Text = Val(txtFullValueConsdr115AD.Text) + Val(sprCG115AD_Sheet1.Cells(intRow, 10).Value)
            txtCostImprvWithoutIndx115AD.Text = Val(txtCostImprvWithoutIndx115AD.Text) + Val(sprCG115AD_Sheet1.Cells(intRow, 11).Value)
            txtExpExclCnctTransfer115AD.Text = Val(txtExpExclCnctTransfer115AD.Text) + Val(sprCG115AD_Sheet1.Cells(intRow, 12).Value)
            txtDeductions115AD.Text = Val(txtDeductions115AD.Text) + Val(sprCG115AD_Sheet1.Cells(intRow, 13).Value)
            txtBalance115AD.Text = Val(txtBalance115AD.Text) + Val(sprCG115AD_Sheet1.Cells(intRow, 14).Value)
        Next
        'Computation Schedule
        sprLTCG_Sheet1.Cells(61, 4).Value = Math.Round(Val(txtSaleValue115AD.Text))
        ' The 115AD totals go to rows 61 to 69 of sprLTCG column 4, rounded half to even; rows 63
        ' and 64 both take the cost-without-indexation total.
        sprLTCG_Sheet1.Cells(63, 4).Value = Math.Round(Val(txtCostAcqWithoutIndx115AD.Text))
        sprLTCG_Sheet1.Cells(64, 4).Value = Math.Round(Val(txtCostAcqWithoutIndx115AD.Text))
        sprLTCG_Sheet1.Cells(65, 4).Value = Math.Round(Val(txtLTCGBeforelowerB1B2115AD.Text))
        sprLTCG_Sheet1.Cells(66, 4).Value = Math.Round(Val(txtFairMktValueCapAst115AD.Text))
        sprLTCG_Sheet1.Cells(67, 4).Value = Math.Round(Val(txtFullValueConsdr115AD.Text))
        sprLTCG_Sheet1.Cells(68, 4).Value = Math.Round(Val(txtCostImprvWithoutIndx115AD.Text))
        sprLTCG_Sheet1.Cells(69, 4).Value = Math.Round(Val(txtExpExclCnctTransfer115AD.Text))
        ' As with 112A, called with Nothing arguments so the sprLTCG recalculation picks up these
        ' rows.
        sprLTCG_Change(Nothing, Nothing)
    End Sub

#End Region


End Class
