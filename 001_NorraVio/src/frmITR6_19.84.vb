' Event handlers for a form whose FarPoint Spread grids hold rows of amounts. For the 112A and
' 115AD capital gains grids, an edit recomputes that row's derived cells, and any change re-totals
' chosen columns into text boxes. Those totals are then rounded into fixed rows of column 4 of
' sprLTCG, and sprLTCG_Change is called so that sheet updates in turn. The 80RA and 80GGA grids
' only total their columns into text boxes. Most grids add a row when the user advances past the
' end, grow on Enter and shrink on Leave, and record themselves in the shared activeSpread field
' when clicked.
Imports FarPoint.Win.Spread
Imports System.Math
Imports ElvaTec

Partial Public Class frmITR6_19
    Inherits Form


#Region "Event Handlers"

    ''' <summary>
    ''' Derives the computed cells of one 112A row from its input cells, where Val turns blank or
    ''' non-numeric cells into 0. The steps must run in this order, because each reads cells written
    ''' by an earlier step. Example: col2=100, col3=50 gives col4=5000; col8=40 gives col9=4000;
    ''' col7=min(4000,5000)=4000; col6=4500 gives col5=4500; col11=100 and col12=0 give col13=4600;
    ''' col14=5000-4600=400.
    ''' </summary>
    Private Sub Cal_Capital112A(ByVal intRow As Short)
        ' Column 4 is column 2 times column 3, rounded to 2 decimals; every later step reads this
        ' result.
        sprCG112A_Sheet1.Cells(intRow, 4).Value = Math.Round(Val(sprCG112A_Sheet1.Cells(intRow, 2).Value) * Val(sprCG112A_Sheet1.Cells(intRow, 3).Value), 2)
        ' Column 10 is a plain copy of the column 4 product.
        sprCG112A_Sheet1.Cells(intRow, 10).Value = Val(sprCG112A_Sheet1.Cells(intRow, 4).Value)
        ' Column 9 uses the same column 2 multiplier as column 4, but with the column 8 rate.
        sprCG112A_Sheet1.Cells(intRow, 9).Value = Math.Round(Val(sprCG112A_Sheet1.Cells(intRow, 2).Value) * Val(sprCG112A_Sheet1.Cells(intRow, 8).Value), 2)
        ' Column 7 takes the smaller of column 9 and column 4. When the two are equal, either
        ' branch gives the same value.
        sprCG112A_Sheet1.Cells(intRow, 7).Value = IIf(Val(sprCG112A_Sheet1.Cells(intRow, 9).Value) > Val(sprCG112A_Sheet1.Cells(intRow, 4).Value), Val(sprCG112A_Sheet1.Cells(intRow, 4).Value), Val(sprCG112A_Sheet1.Cells(intRow, 9).Value))
        ' Column 5 takes the larger of column 7 and column 6, so column 6 acts as a floor on the
        ' capped value.
        sprCG112A_Sheet1.Cells(intRow, 5).Value = IIf(Val(sprCG112A_Sheet1.Cells(intRow, 7).Value) < Val(sprCG112A_Sheet1.Cells(intRow, 6).Value), Val(sprCG112A_Sheet1.Cells(intRow, 6).Value), Val(sprCG112A_Sheet1.Cells(intRow, 7).Value))
        ' Column 13 adds columns 11 and 12 to the column 5 figure just chosen.
        sprCG112A_Sheet1.Cells(intRow, 13).Value = Math.Round(Val(sprCG112A_Sheet1.Cells(intRow, 11).Value) + Val(sprCG112A_Sheet1.Cells(intRow, 12).Value) + Val(sprCG112A_Sheet1.Cells(intRow, 5).Value), 2)
        ' Column 14 is the column 4 product minus that column 13 total, and it can go negative.
        sprCG112A_Sheet1.Cells(intRow, 14).Value = Math.Round(Val(sprCG112A_Sheet1.Cells(intRow, 4).Value) - Val(sprCG112A_Sheet1.Cells(intRow, 13).Value), 2)
    End Sub
    ''' <summary>
    ''' Rebuilds the 115AD column totals from scratch on every grid change, so the totals never
    ''' drift from the rows. It then pushes rounded totals into rows 61 and 63 to 69 of sprLTCG and
    ''' cascades through sprLTCG_Change. This follows the same pattern as sprCG112A_Change, but
    ''' targets different sprLTCG rows.
    ''' </summary>
    Private Sub sprCG115AD_Change(sender As Object, e As ChangeEventArgs) Handles sprCG115AD.Change
        ' Each total is cleared to an empty string, so the first Val in the loop reads 0 and the
        ' sum starts fresh.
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
        ' Rows 0 through NonEmptyRowCount-1 are summed. An empty sheet gives a count of 0, so the
        ' loop does not run and every total stays blank. The loop index is a Short.
        For i As Short = 0 To sprCG115AD_Sheet1.NonEmptyRowCount - 1
            ' Each running total is stored as text, re-parsed by Val and added to. The Double
            ' result is converted back to a string on assignment.
            txtSaleValue115AD.Text = Val(txtSaleValue115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 4).Value)
            txtCostAcqWithoutIndx115AD.Text = Val(txtCostAcqWithoutIndx115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 5).Value)
            txtAcquisitionCost115AD.Text = Val(txtAcquisitionCost115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 6).Value)
            txtLTCGBeforelowerB1B2115AD.Text = Val(txtLTCGBeforelowerB1B2115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 7).Value)
            ' Column 8 is not totalled, so the 9 to 14 block follows directly after column 7.
            txtFairMktValueCapAst115AD.Text = Val(txtFairMktValueCapAst115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 9).Value)
            txtFullValueConsdr115AD.Text = Val(txtFullValueConsdr115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 10).Value)
            txtCostImprvWithoutIndx115AD.Text = Val(txtCostImprvWithoutIndx115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 11).Value)
            txtExpExclCnctTransfer115AD.Text = Val(txtExpExclCnctTransfer115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 12).Value)
            txtDeductions115AD.Text = Val(txtDeductions115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 13).Value)
            txtBalance115AD.Text = Val(txtBalance115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 14).Value)

        Next i
        ' Math.Round with no digit count rounds to a whole number, with midpoints going to the
        ' even neighbour: 2.5 becomes 2 and 3.5 becomes 4.
        sprLTCG_Sheet1.Cells(61, 4).Value = Math.Round(Val(txtSaleValue115AD.Text))
        sprLTCG_Sheet1.Cells(63, 4).Value = Math.Round(Val(txtCostAcqWithoutIndx115AD.Text))
        sprLTCG_Sheet1.Cells(64, 4).Value = Math.Round(Val(txtCostAcqWithoutIndx115AD.Text))
        sprLTCG_Sheet1.Cells(65, 4).Value = Math.Round(Val(txtLTCGBeforelowerB1B2115AD.Text))
        sprLTCG_Sheet1.Cells(66, 4).Value = Math.Round(Val(txtFairMktValueCapAst115AD.Text))
        sprLTCG_Sheet1.Cells(67, 4).Value = Math.Round(Val(txtFullValueConsdr115AD.Text))
        sprLTCG_Sheet1.Cells(68, 4).Value = Math.Round(Val(txtCostImprvWithoutIndx115AD.Text))
        sprLTCG_Sheet1.Cells(69, 4).Value = Math.Round(Val(txtExpExclCnctTransfer115AD.Text))
        ' This handler is called directly with Nothing for sender and e, so it must not rely on
        ' either argument.
        sprLTCG_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Same totalling as sprCG115AD_Change, but for the 112A grid, and the rounded results go to
    ''' sprLTCG rows 27 and 29 to 35.
    ''' </summary>
    Private Sub sprCG112A_Change(sender As Object, e As ChangeEventArgs) Handles sprCG112A.Change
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
        For i As Short = 0 To sprCG112A_Sheet1.NonEmptyRowCount - 1
            txtSaleValue112A.Text = Val(txtSaleValue112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 4).Value)
            txtCostAcqWithoutIndx112A.Text = Val(txtCostAcqWithoutIndx112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 5).Value)
            txtAcquisitionCost112A.Text = Val(txtAcquisitionCost112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 6).Value)
            txtLTCGBeforelowerB1B2112A.Text = Val(txtLTCGBeforelowerB1B2112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 7).Value)
            txtFairMktValueCapAst112A.Text = Val(txtFairMktValueCapAst112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 9).Value)
            txtFullValueConsdr112A.Text = Val(txtFullValueConsdr112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 10).Value)
            txtCostImprvWithoutIndx112A.Text = Val(txtCostImprvWithoutIndx112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 11).Value)
            txtExpExclCnctTransfer112A.Text = Val(txtExpExclCnctTransfer112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 12).Value)
            txtDeductions112A.Text = Val(txtDeductions112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 13).Value)
            txtBalance112A.Text = Val(txtBalance112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 14).Value)

        Next i
        ' The 112A totals map into rows 27 and 29 to 35 of column 4. The deductions and balance
        ' totals stay only in their text boxes.
        sprLTCG_Sheet1.Cells(27, 4).Value = Math.Round(Val(txtSaleValue112A.Text))
        sprLTCG_Sheet1.Cells(29, 4).Value = Math.Round(Val(txtCostAcqWithoutIndx112A.Text))
        sprLTCG_Sheet1.Cells(30, 4).Value = Math.Round(Val(txtCostAcqWithoutIndx112A.Text))
        sprLTCG_Sheet1.Cells(31, 4).Value = Math.Round(Val(txtLTCGBeforelowerB1B2112A.Text))
        sprLTCG_Sheet1.Cells(32, 4).Value = Math.Round(Val(txtFairMktValueCapAst112A.Text))
        sprLTCG_Sheet1.Cells(33, 4).Value = Math.Round(Val(txtFullValueConsdr112A.Text))
        sprLTCG_Sheet1.Cells(34, 4).Value = Math.Round(Val(txtCostImprvWithoutIndx112A.Text))
        sprLTCG_Sheet1.Cells(35, 4).Value = Math.Round(Val(txtExpExclCnctTransfer112A.Text))
        ' Calling sprLTCG_Change afterwards lets the sheet recompute from the values just written.
        sprLTCG_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Recalculates only the row being edited, using the row number from the editor event, while
    ''' other rows keep their stored values.
    ''' </summary>
    Private Sub sprCG112A_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprCG112A.EditChange
        Call Cal_Capital112A(e.Row)
    End Sub
    ''' <summary>
    ''' The Advance event reports a move past the sheet's edge. Only a forward move adds a row, so
    ''' typing onward keeps opening new blank rows.
    ''' </summary>
    Private Sub sprCG112A_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCG112A.Advance
        If e.AdvanceNext = True Then

            ' The sheet grows by one row for each forward advance.
            sprCG112A_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Same per-row recalculation hook as for 112A, delegated to Cal_Capital115AD.
    ''' </summary>
    Private Sub sprCG115AD_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprCG115AD.EditChange
        Call Cal_Capital115AD(e.Row)
    End Sub
    ''' <summary>
    ''' Forward advance appends one row to the 115AD sheet.
    ''' </summary>
    Private Sub sprCG115AD_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCG115AD.Advance
        If e.AdvanceNext = True Then

            sprCG115AD_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Clicking the grid overwrites activeSpread with it, so that field always holds the grid
    ''' clicked most recently.
    ''' </summary>
    Private Sub sprCG112A_MouseDown(sender As Object, e As MouseEventArgs) Handles sprCG112A.MouseDown
        activeSpread = sprCG112A
    End Sub
    ''' <summary>
    ''' Forward advance appends one row to the 80RA sheet.
    ''' </summary>
    Private Sub spr80RA_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80RA.Advance
        If e.AdvanceNext = True Then

            spr80RA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Re-totals four 80RA columns into text boxes on each change. Unlike the capital gains grids,
    ''' nothing is copied into another sheet.
    ''' </summary>
    Private Sub spr80RA_Change(sender As Object, e As ChangeEventArgs) Handles spr80RA.Change
        ' The totals are reset to 0, which becomes the text "0", so an empty sheet shows zeros
        ' rather than blanks.
        txt80RACash.Text = 0 : txt80RADonation.Text = 0 : txt80RAOthMode.Text = 0 : txt80RAEligibleDon.Text = 0
        ' Columns 6, 7, 8 and 9 feed the cash, other-mode, donation and eligible totals, in that
        ' order.
        For i As Short = 0 To spr80RA_Sheet1.NonEmptyRowCount - 1

            txt80RACash.Text = Val(txt80RACash.Text) + Val(spr80RA_Sheet1.Cells(i, 6).Value)
            txt80RAOthMode.Text = Val(txt80RAOthMode.Text) + Val(spr80RA_Sheet1.Cells(i, 7).Value)
            txt80RADonation.Text = Val(txt80RADonation.Text) + Val(spr80RA_Sheet1.Cells(i, 8).Value)
            txt80RAEligibleDon.Text = Val(txt80RAEligibleDon.Text) + Val(spr80RA_Sheet1.Cells(i, 9).Value)

        Next i
    End Sub
    Private Sub spr80GGA_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GGA.Advance
        If e.AdvanceNext = True Then

            spr80GGA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same totalling scheme as 80RA, but reading one column further right (columns 7 to 10).
    ''' </summary>
    Private Sub spr80GGA_Change(sender As Object, e As ChangeEventArgs) Handles spr80GGA.Change
        txt80GGACash.Text = 0 : txt80GGADonation.Text = 0 : txt80GGAEligibleDon.Text = 0 : txt80GGAOthMode.Text = 0
        For i As Short = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1

            ' Column 7 is the cash amount and column 8 the other-mode amount. Column 9, the sum of
            ' those two, is totalled into txt80GGADonation.
            txt80GGACash.Text = Val(txt80GGACash.Text) + Val(spr80GGA_Sheet1.Cells(i, 7).Value)
            txt80GGAOthMode.Text = Val(txt80GGAOthMode.Text) + Val(spr80GGA_Sheet1.Cells(i, 8).Value)
            txt80GGADonation.Text = Val(txt80GGADonation.Text) + Val(spr80GGA_Sheet1.Cells(i, 9).Value)
            txt80GGAEligibleDon.Text = Val(txt80GGAEligibleDon.Text) + Val(spr80GGA_Sheet1.Cells(i, 10).Value)

        Next i
    End Sub
    ''' <summary>
    ''' Column 9 of the edited row is set to column 7 plus column 8, with no rounding. Example: 500
    ''' plus 1500 gives 2000, which the change handler then adds into the donation total.
    ''' </summary>
    Private Sub spr80GGA_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GGA.EditChange
        spr80GGA_Sheet1.Cells(e.Row, 9).Value = Val(spr80GGA_Sheet1.Cells(e.Row, 7).Value) + Val(spr80GGA_Sheet1.Cells(e.Row, 8).Value)
    End Sub
    ''' <summary>
    ''' Each grid in this group calls MinimisedSprad when focus leaves and MaximiseSpread when focus
    ''' enters, so the grid is shown enlarged only while it is in use.
    ''' </summary>
    Private Sub spr80RA_Leave(sender As Object, e As EventArgs) Handles spr80RA.Leave
        MinimisedSprad(spr80RA)
    End Sub
    ''' <summary>
    ''' MaximiseSpread is the counterpart of the MinimisedSprad call made on leaving.
    ''' </summary>
    Private Sub spr80RA_Enter(sender As Object, e As EventArgs) Handles spr80RA.Enter
        MaximiseSpread(spr80RA)
    End Sub
    Private Sub spr80GGA_Leave(sender As Object, e As EventArgs) Handles spr80GGA.Leave
        MinimisedSprad(spr80GGA)
    End Sub
    Private Sub spr80GGA_Enter(sender As Object, e As EventArgs) Handles spr80GGA.Enter
        MaximiseSpread(spr80GGA)
    End Sub
    ''' <summary>
    ''' Clicking 80GGA makes it the activeSpread, replacing any earlier grid.
    ''' </summary>
    Private Sub spr80GGA_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GGA.MouseDown
        activeSpread = spr80GGA
    End Sub
    ''' <summary>
    ''' The holding status grid uses the same enlarge-on-enter and shrink-on-leave pair as the other
    ''' grids.
    ''' </summary>
    Private Sub sprHoldingStatus_Leave(sender As Object, e As EventArgs) Handles sprHoldingStatus.Leave
        MinimisedSprad(sprHoldingStatus)
    End Sub
    Private Sub sprHoldingStatus_Enter(sender As Object, e As EventArgs) Handles sprHoldingStatus.Enter
        MaximiseSpread(sprHoldingStatus)
    End Sub
    Private Sub sprBusiness_Leave(sender As Object, e As EventArgs) Handles sprBusiness.Leave
        MinimisedSprad(sprBusiness)
    End Sub
    Private Sub sprBusiness_Enter(sender As Object, e As EventArgs) Handles sprBusiness.Enter
        MaximiseSpread(sprBusiness)
    End Sub
    Private Sub sprShareHolder_Leave(sender As Object, e As EventArgs) Handles sprShareHolder.Leave
        MinimisedSprad(sprShareHolder)
    End Sub
    Private Sub sprShareHolder_Enter(sender As Object, e As EventArgs) Handles sprShareHolder.Enter
        MaximiseSpread(sprShareHolder)
    End Sub
    Private Sub sprOwnership_Leave(sender As Object, e As EventArgs) Handles sprOwnership.Leave
        MinimisedSprad(sprOwnership)
    End Sub
    Private Sub sprOwnership_Enter(sender As Object, e As EventArgs) Handles sprOwnership.Enter
        MaximiseSpread(sprOwnership)
    End Sub
    Private Sub sprOSSI_Leave(sender As Object, e As EventArgs) Handles sprOSSI.Leave
        MinimisedSprad(sprOSSI)
    End Sub
    Private Sub sprOSSI_Enter(sender As Object, e As EventArgs) Handles sprOSSI.Enter
        MaximiseSpread(sprOSSI)
    End Sub
    Private Sub sprOS2_Leave(sender As Object, e As EventArgs) Handles sprOS2.Leave
        MinimisedSprad(sprOS2)
    End Sub
    Private Sub sprOS2_Enter(sender As Object, e As EventArgs) Handles sprOS2.Enter
        MaximiseSpread(sprOS2)
    End Sub
    Private Sub spr80GA_Leave(sender As Object, e As EventArgs) Handles spr80GA.Leave
        MinimisedSprad(spr80GA)
    End Sub
    Private Sub spr80GA_Enter(sender As Object, e As EventArgs) Handles spr80GA.Enter
        MaximiseSpread(spr80GA)
    End Sub
    Private Sub spr80GB_Leave(sender As Object, e As EventArgs) Handles spr80GB.Leave
        MinimisedSprad(spr80GB)
    End Sub
    Private Sub spr80GB_Enter(sender As Object, e As EventArgs) Handles spr80GB.Enter
        MaximiseSpread(spr80GB)
    End Sub
    Private Sub spr80GC_Leave(sender As Object, e As EventArgs) Handles spr80GC.Leave
        MinimisedSprad(spr80GC)
    End Sub
    Private Sub spr80GC_Enter(sender As Object, e As EventArgs) Handles spr80GC.Enter
        MaximiseSpread(spr80GC)
    End Sub
    Private Sub spr80GD_Leave(sender As Object, e As EventArgs) Handles spr80GD.Leave
        MinimisedSprad(spr80GD)
    End Sub
    Private Sub spr80GD_Enter(sender As Object, e As EventArgs) Handles spr80GD.Enter
        MaximiseSpread(spr80GD)
    End Sub
    ''' <summary>
    ''' The sprIncChargebleIT3 grid resizes on focus in the same way, but has no click handler here,
    ''' so clicking it leaves activeSpread unchanged.
    ''' </summary>
    Private Sub sprIncChargebleIT3_Leave(sender As Object, e As EventArgs) Handles sprIncChargebleIT3.Leave
        MinimisedSprad(sprIncChargebleIT3)
    End Sub
    Private Sub sprIncChargebleIT3_Enter(sender As Object, e As EventArgs) Handles sprIncChargebleIT3.Enter
        MaximiseSpread(sprIncChargebleIT3)
    End Sub
    Private Sub sprEIagri_Leave(sender As Object, e As EventArgs) Handles sprEIagri.Leave
        MinimisedSprad(sprEIagri)
    End Sub
    Private Sub sprEIagri_Enter(sender As Object, e As EventArgs) Handles sprEIagri.Enter
        MaximiseSpread(sprEIagri)
    End Sub
    ''' <summary>
    ''' The sprEIagri grid both resizes on focus and registers itself as activeSpread when clicked.
    ''' </summary>
    Private Sub sprEIagri_MouseDown(sender As Object, e As MouseEventArgs) Handles sprEIagri.MouseDown
        activeSpread = sprEIagri
    End Sub
    Private Sub sprOtherExemptDetails_Leave(sender As Object, e As EventArgs) Handles sprOtherExemptDetails.Leave
        MinimisedSprad(sprOtherExemptDetails)
    End Sub
    Private Sub sprOtherExemptDetails_Enter(sender As Object, e As EventArgs) Handles sprOtherExemptDetails.Enter
        MaximiseSpread(sprOtherExemptDetails)
    End Sub
    Private Sub sprOtherExemptDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOtherExemptDetails.MouseDown
        activeSpread = sprOtherExemptDetails
    End Sub

    ''' <summary>
    ''' The sprEmtDTAA grid follows the full pattern: it shrinks on leave, grows on enter and sets
    ''' activeSpread on click.
    ''' </summary>
    Private Sub sprEmtDTAA_Leave(sender As Object, e As EventArgs) Handles sprEmtDTAA.Leave
        MinimisedSprad(sprEmtDTAA)
    End Sub

    Private Sub sprEmtDTAA_Enter(sender As Object, e As EventArgs) Handles sprEmtDTAA.Enter
        MaximiseSpread(sprEmtDTAA)
    End Sub

    Private Sub sprEmtDTAA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprEmtDTAA.MouseDown
        activeSpread = sprEmtDTAA
    End Sub

    ''' <summary>
    ''' The sprSchICDS grid uses the same three handlers: leave, enter and mouse down.
    ''' </summary>
    Private Sub sprSchICDS_Leave(sender As Object, e As EventArgs) Handles sprSchICDS.Leave
        MinimisedSprad(sprSchICDS)

    End Sub
    Private Sub sprSchICDS_Enter(sender As Object, e As EventArgs) Handles sprSchICDS.Enter
        MaximiseSpread(sprSchICDS)
    End Sub

    Private Sub sprSchICDS_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchICDS.MouseDown
        activeSpread = sprSchICDS
    End Sub

    ''' <summary>
    ''' The sprTCS grid also has the full set of resize and activeSpread handlers.
    ''' </summary>
    Private Sub sprTCS_Leave(sender As Object, e As EventArgs) Handles sprTCS.Leave
        MinimisedSprad(sprTCS)

    End Sub
    Private Sub sprTCS_Enter(sender As Object, e As EventArgs) Handles sprTCS.Enter
        MaximiseSpread(sprTCS)
    End Sub
    Private Sub sprTCS_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub
    ''' <summary>
    ''' The sprSchITR2FA* and sprITR2SchFA* grids have only a mouse-down handler, so clicking them
    ''' sets activeSpread without any resizing.
    ''' </summary>
    Private Sub sprSchITR2FA2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FA2.MouseDown
        activeSpread = sprSchITR2FA2
    End Sub
    Private Sub sprSchITR2FA4_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FA4.MouseDown
        activeSpread = sprSchITR2FA4
    End Sub
    Private Sub sprSchITR2FA3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FA3.MouseDown
        activeSpread = sprSchITR2FA3
    End Sub
    Private Sub sprITR2SchFAD_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub
    Private Sub sprITR2SchFAE_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAE.MouseDown
        activeSpread = sprITR2SchFAE
    End Sub
    Private Sub sprITR2SchFAF_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAF.MouseDown
        activeSpread = sprITR2SchFAF
    End Sub
    Private Sub sprITR2SchFAG_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAG.MouseDown
        activeSpread = sprITR2SchFAG
    End Sub
    ''' <summary>
    ''' Clicking 80RA sets activeSpread, which completes its Advance, Change, Enter and Leave
    ''' handlers above.
    ''' </summary>
    Private Sub spr80RA_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80RA.MouseDown
        activeSpread = spr80RA
    End Sub
#End Region

End Class
