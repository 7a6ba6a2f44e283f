' Handles the grid events and the financial-data save for an income-tax return entry form. Each
' grid's MouseDown handler stores that grid in the shared activeSpread field. The Delete Row menu
' item removes rows from that grid and then calls the grid's Change handler, which recomputes the
' totals that depend on it. Other handlers add a row when the user moves past the last cell,
' enlarge a grid on focus and shrink it on leave, split a combo choice across two cells, and keep
' running totals in text boxes. The save button writes balance-sheet and profit-and-loss data
' through one of two saver classes, chosen by blnIsMySql, and then rebuilds the FinAmountDetails
' rows for the assessee and year.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts on whichever grid activeSpread names at the time the menu item is clicked, so which
    ''' grid loses rows depends on the last MouseDown handler that ran rather than on where the menu
    ''' was opened.
    ''' </summary>
    Private Sub DeleteRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteRowToolStripMenuItem.Click
        ' The sprHouseProperty grid is left out entirely: neither deletion nor any recalculation
        ' happens for it from this menu.
        If activeSpread.Name = "sprHouseProperty" Then
        Else
            ' The rows are deleted before the recalculation below, so each Change handler it calls
            ' sums the grid without the removed rows.
            DeleteRows(activeSpread)
            ' For sprCGDeduct the rows are removed but no handler is called, so no total is
            ' recomputed after the deletion. A grid that matches none of the names below behaves
            ' the same way.
            If activeSpread.Name = "sprCGDeduct" Then '' and if any other to exclude from Recalculation
            ElseIf activeSpread.Name = "sprOSOther" Then
                ' The Change handlers run here with Nothing for both sender and e, so any handler
                ' listed in this chain has to compute its totals from the sheet alone and must not
                ' read its arguments.
                sprOSOther_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprDTAA" Then
                ' Deleting from sprDTAA recomputes through sprOS2_Change, not through a handler
                ' named after sprDTAA.
                sprOS2_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprDeduction" Then
                sprDeduction_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GA" Then
                spr80GA_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GB" Then
                spr80GB_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GC" Then
                spr80GC_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GD" Then
                spr80GD_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprIncChargebleIT3" Then
                sprIncChargebleIT3_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprAdvanceTax" Then
                sprAdvanceTax_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS16A" Then
                sprTDS16A_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS26QB" Then
                sprTDS26QB_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTCS" Then
                sprTCS_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprITR2SchdTR" Then
                sprITR2SchdTR_Change(Nothing, Nothing)

            ElseIf activeSpread.Name = "sprOSOther" Then
                sprOSOther_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOS2" Then
                sprOS2_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSchUD" Then
                sprSchUD_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprITRDetails" Then
                sprITRDetails_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSch10AA" Then
                sprSch10AA_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprMemberInfo" Then
                sprMemberInfo_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprPTI" Then
                sprPTI_Change(Nothing, Nothing)

            ElseIf activeSpread.Name = "spr80GGA" Then
                spr80GGA_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80RA" Then
                spr80RA_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprCGDeduction54B" Then
                sprCGDeduction54B_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprCGDeduction54D" Then
                sprCGDeduction54D_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprCGDeduction54EC" Then
                sprCGDeduction54EC_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprCGDeduction54EE" Then
                sprCGDeduction54EE_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprCGDeduction54G" Then
                sprCGDeduction54G_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOSOther" Then
                sprOSOther_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOSSI" Then
                sprOSSI_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOSSI" Then
                sprOSSI_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOS2" Then
                sprOS2_Change(Nothing, Nothing)

            ElseIf activeSpread.Name = "sprSchICDS" Then
                sprSchICDS_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80P" Then
                spr80P_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprITR2SchdTR" Then
                sprITR2SchdTR_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprITR2SchdTR" Then
                sprITR2SchdTR_Change(Nothing, Nothing)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Each MouseDown handler in this run only records its own grid in activeSpread. A grid with no
    ''' such handler never becomes the target of Delete Row, so the menu keeps acting on the grid
    ''' clicked before it.
    ''' </summary>
    Private Sub sprITRDetails_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITRDetails.MouseDown
        activeSpread = sprITRDetails
    End Sub
    Private Sub sprCGDeduction54B_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54B.MouseDown
        activeSpread = sprCGDeduction54B
    End Sub
    Private Sub sprCGDeduction54D_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54D.MouseDown
        activeSpread = sprCGDeduction54D
    End Sub
    Private Sub sprCGDeduction54EC_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54EC.MouseDown
        activeSpread = sprCGDeduction54EC
    End Sub
    Private Sub sprCGDeduction54EE_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54EE.MouseDown
        activeSpread = sprCGDeduction54EE
    End Sub
    Private Sub sprCGDeduction54G_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54G.MouseDown
        activeSpread = sprCGDeduction54G
    End Sub
    Private Sub sprCGDeduction54GA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54GA.MouseDown
        activeSpread = sprCGDeduction54GA
    End Sub
    Private Sub sprCGSetOffLOsses_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGSetOffLOsses.MouseDown
        activeSpread = sprCGSetOffLOsses
    End Sub
    Private Sub sprSetOffCY_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSetOffCY.MouseDown
        activeSpread = sprSetOffCY
    End Sub
    Private Sub sprOSOther_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOSOther.MouseDown
        activeSpread = sprOSOther
    End Sub
    Private Sub sprOSSI_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOSSI.MouseDown
        activeSpread = sprOSSI
    End Sub
    Private Sub sprCurrYearSetoff_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCurrYearSetoff.MouseDown
        activeSpread = sprCurrYearSetoff
    End Sub
    Private Sub sprSetoffBfLosses_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSetoffBfLosses.MouseDown
        activeSpread = sprSetoffBfLosses
    End Sub
    Private Sub sprBfCfLosses_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprBfCfLosses.MouseDown
        activeSpread = sprBfCfLosses
    End Sub
    Private Sub spr80RA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80RA.MouseDown
        activeSpread = spr80RA
    End Sub
    Private Sub spr80P_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80P.MouseDown
        activeSpread = spr80P
    End Sub
    Private Sub sprSch80IA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSch80IA.MouseDown
        activeSpread = sprSch80IA
    End Sub
    Private Sub sprSch80IB_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSch80IB.MouseDown
        activeSpread = sprSch80IB
    End Sub
    Private Sub spr80ICIE_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80ICIE.MouseDown
        activeSpread = spr80ICIE
    End Sub
    Private Sub sprSCHAMT_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSCHAMT.MouseDown
        activeSpread = sprSCHAMT
    End Sub
    Private Sub sprSchAMTC_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchAMTC.MouseDown
        activeSpread = sprSchAMTC
    End Sub
    Private Sub sprSchIFPartenerDetail_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchIFPartenerDetail.MouseDown
        activeSpread = sprSchIFPartenerDetail
    End Sub
    Private Sub sprEIagri_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprEIagri.MouseDown
        activeSpread = sprEIagri
    End Sub
    Private Sub sprOtherExemptDetails_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOtherExemptDetails.MouseDown
        activeSpread = sprOtherExemptDetails
    End Sub
    Private Sub sprEmtDTAA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprEmtDTAA.MouseDown
        activeSpread = sprEmtDTAA
    End Sub
    Private Sub sprSchITR2FA2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchITR2FA2.MouseDown
        activeSpread = sprSchITR2FA2
    End Sub
    Private Sub sprSchITR2FA3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchITR2FA3.MouseDown
        activeSpread = sprSchITR2FA3
    End Sub
    Private Sub sprSchITR2FA4_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchITR2FA4.MouseDown
        activeSpread = sprSchITR2FA4
    End Sub
    Private Sub sprCG112A_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCG112A.MouseDown
        activeSpread = sprCG112A
    End Sub
    Private Sub sprCG115AD_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCG115AD.MouseDown
        activeSpread = sprCG115AD
    End Sub
    Private Sub sprValidation_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprValidation.MouseDown
        activeSpread = sprValidation
    End Sub
    Private Sub sprUnlisted_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprUnlisted.MouseDown
        activeSpread = sprUnlisted
    End Sub
    Private Sub sprAuditReport_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprAuditReport.MouseDown
        activeSpread = sprAuditReport
    End Sub
    Private Sub sprGST_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprGST.MouseDown
        activeSpread = sprGST
    End Sub
    Private Sub sprBankForeign_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprBankForeign.MouseDown
        activeSpread = sprBankForeign
    End Sub
    Private Sub sprOSAccruDtls_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOSAccruDtls.MouseDown
        activeSpread = sprOSAccruDtls
    End Sub
    ''' <summary>
    ''' Rebuilds both totals from the sheet on every change rather than adding only the changed
    ''' amount. Each text box is reset to 0, and then, for rows 0 through NonEmptyRowCount - 1,
    ''' column 5 is added into txtTotalAmtOfShare and column 6 into txtCapitalBalance.
    ''' </summary>
    Private Sub sprSchIFPartenerDetail_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchIFPartenerDetail.Change
        txtTotalAmtOfShare.Text = 0
        txtCapitalBalance.Text = 0
        For i = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1
            ' Val turns text that is not a number into 0, so such a cell adds nothing. The running
            ' sum is parsed back out of the text box on each pass. For example, column 5 values
            ' 1200 and 800 take the box from 0 to 1200 and then to 2000.
            txtTotalAmtOfShare.Text = Val(txtTotalAmtOfShare.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 5).Value)
            txtCapitalBalance.Text = Val(txtCapitalBalance.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 6).Value)
        Next
    End Sub
    ''' <summary>
    ''' When the user advances forward past a cell (e.AdvanceNext), the sheet grows by exactly one
    ''' row so that entry can continue below. Moving backward leaves the row count unchanged.
    ''' </summary>
    Private Sub sprAuditReport_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditReport.Advance
        If e.AdvanceNext = True Then
            sprAuditReport_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Enlarges the grid while it has focus. The matching Leave handler shrinks it again, so the
    ''' two handlers have to stay paired or the grid would stay enlarged.
    ''' </summary>
    Private Sub spr80GGA_Enter(sender As Object, e As EventArgs) Handles spr80GGA.Enter
        MaximiseSpread(spr80GGA)
    End Sub
    Private Sub spr80GGA_Leave(sender As Object, e As EventArgs) Handles spr80GGA.Leave
        MinimisedSprad(spr80GGA)
    End Sub
    ''' <summary>
    ''' Same one-row growth on forward advance as sprAuditReport_Advance, applied here to the
    ''' spr80RA sheet.
    ''' </summary>
    Private Sub spr80RA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80RA.Advance
        If e.AdvanceNext = True Then
            spr80RA_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub spr80RA_Enter(sender As Object, e As EventArgs) Handles spr80RA.Enter
        MaximiseSpread(spr80RA)
    End Sub
    Private Sub spr80RA_Leave(sender As Object, e As EventArgs) Handles spr80RA.Leave
        MinimisedSprad(spr80RA)
    End Sub
    ''' <summary>
    ''' A combo choice written as "code - description" is split across two cells: the part before
    ''' the first hyphen stays in column 2 and the next part goes to column 3. For example, "A12 -
    ''' Rent" gives "A12" and "Rent".
    ''' </summary>
    Private Sub sprDeduct9_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprDeduct9.ComboCloseUp
        Dim strRowValues1 As String = ""
        ' Text without a hyphen is left as it is. Once split, column 2 no longer holds a hyphen,
        ' so closing the combo again on the same row does not split it a second time.
        If sprDeduct9_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
            strRowValues1 = sprDeduct9_Sheet1.Cells(e.Row, 2).Text
            sprDeduct9_Sheet1.Cells(e.Row, 2).Text = Trim(Split(strRowValues1, "-")(0))
            ' Split breaks the text at every hyphen and only element 1 is kept, so for "A-B-C"
            ' column 3 receives "B" and the rest is dropped.
            sprDeduct9_Sheet1.Cells(e.Row, 3).Text = Trim(Split(strRowValues1, "-")(1))
        End If

    End Sub
    ''' <summary>
    ''' Column 7 takes whichever of columns 5 and 6 is smaller when compared numerically through
    ''' Val. For example, 40000 and 25000 give 25000. When the two are equal, column 6 wins, and the
    ''' raw cell value is copied rather than the Val result.
    ''' </summary>
    Private Sub sprITR2SchdFSI_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchdFSI.EditChange
        sprITR2SchdFSI_Sheet1.Cells(e.Row, 7).Value = IIf((Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 5).Value) < Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 6).Value)), sprITR2SchdFSI_Sheet1.Cells(e.Row, 5).Value, sprITR2SchdFSI_Sheet1.Cells(e.Row, 6).Value)
    End Sub
    ''' <summary>
    ''' Nothing is saved unless the user answers Yes to the prompt.
    ''' </summary>
    Private Sub btnSavePL_Click(sender As Object, e As EventArgs) Handles btnSavePL.Click
        If MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' blnIsMySql selects which saver class writes the balance sheet and then the profit
            ' and loss for intAssesseeNo. Both branches finish with the same FinAmountDetails
            ' rebuild.
            If blnIsMySql = False Then
                Dim objM21 As New clsSaveData
                objM21.SaveBSFirm19(intAssesseeNo)
                objM21.SavePLFirm19(intAssesseeNo)
                'Saves PL & BS Details
                SavePL_BS_DetailsinFin(intAssesseeNo)
            Else
                Dim objM22 As New clsSaveMysqlData
                objM22.SaveBSFirm19(intAssesseeNo)
                objM22.SavePLFirm19(intAssesseeNo)
                'Saves PL & BS Details
                SavePL_BS_DetailsinFin(intAssesseeNo)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces the FinAmountDetails rows for one assessee and the year in strFY. The existing rows
    ''' are deleted first, so saving twice does not double the entries. The new rows are then built
    ''' from the in-memory PL tables and written in one UpdateDataSet call.
    ''' </summary>
    Private Sub SavePL_BS_DetailsinFin(ByVal intFinAss As Int64)
        Dim strNatbis As String = "Any other income-PL Account"
        strsql = "delete from FinAmountDetails where AssesseeNo=" & intFinAss.ToString & " and FY='" & strFY & "'"
        ' The delete has to run before the select below. Otherwise the table fetched would hold
        ' the old rows and the newly added ones would sit next to them.
        RunSql(strsql)
        Dim dtPL As DataTable
        ' Once the delete has run, this filter matches nothing, so dtPL arrives empty but carries
        ' the table's column layout. strsql has to keep this select text, because it is also the
        ' command handed to UpdateDataSet at the end.
        strsql = "Select * from FinAmountDetails where AssesseeNo=" & intFinAss.ToString & " and FY='" & strFY & "'"
        dtPL = GetTable(strsql)
        Dim dr As DataRow
        ' Each row of the source table becomes one PL entry. The Description code is mapped to a
        ' readable header through GetHeaderText, Col1 becomes the description and Col2 the amount,
        ' and BusinessName is left blank.
        For row As Integer = 0 To dtPL_AOI.Rows.Count - 1
            dr = dtPL.NewRow()
            dr("AssesseeNo") = intFinAss.ToString
            dr("FY") = strFY
            dr("Header") = GetHeaderText(dtPL_AOI.Rows(row).Item("Description").ToString)
            dr("BusinessName") = ""
            dr("AccountType") = "PL"
            dr("Discription") = dtPL_AOI.Rows(row).Item("Col1").ToString
            dr("Amount") = dtPL_AOI.Rows(row).Item("Col2").ToString
            dtPL.Rows.Add(dr)
        Next
        strNatbis = "Other Expences-PL Account"
        ' Other-expense rows are added in the same shape as the other-income rows, differing only
        ' in the source table they come from.
        For row As Integer = 0 To dtPL_OthEx.Rows.Count - 1
            dr = dtPL.NewRow()

            dr("AssesseeNo") = intFinAss.ToString
            dr("FY") = strFY
            dr("Header") = GetHeaderText(dtPL_OthEx.Rows(row).Item("Description").ToString)
            dr("BusinessName") = ""
            dr("AccountType") = "PL"
            dr("Discription") = dtPL_OthEx.Rows(row).Item("Col1").ToString
            dr("Amount") = dtPL_OthEx.Rows(row).Item("Col2").ToString
            dtPL.Rows.Add(dr)
        Next
        strNatbis = "Bad debts-PL Account"
        ' Bad-debt rows follow the same mapping of Col1 to the description and Col2 to the amount.
        For row As Integer = 0 To dtPL_BadD.Rows.Count - 1
            dr = dtPL.NewRow()

            dr("AssesseeNo") = intFinAss.ToString
            dr("FY") = strFY
            dr("Header") = GetHeaderText(dtPL_BadD.Rows(row).Item("Description").ToString)
            dr("BusinessName") = ""
            dr("AccountType") = "PL"
            dr("Discription") = dtPL_BadD.Rows(row).Item("Col1").ToString
            dr("Amount") = dtPL_BadD.Rows(row).Item("Col2").ToString
            dtPL.Rows.Add(dr)
        Next

        strNatbis = "Bad debts more than 1 lakh-PL Account"
        For row As Integer = 0 To dtPL_OthBadD.Rows.Count - 1
            dr = dtPL.NewRow()

            dr("AssesseeNo") = intFinAss.ToString
            dr("AY") = strFY
            dr("Description") = "PLBaddbts"
            dr("Col1") = dtPL_OthBadD.Rows(row).Item("Col1").ToString
            dr("Col2") = dtPL_OthBadD.Rows(row).Item("Col2").ToString
            dr("Col3") = dtPL_OthBadD.Rows(row).Item("Col3").ToString
            dr("Col4") = dtPL_OthBadD.Rows(row).Item("Col4").ToString
            dr("Col5") = dtPL_OthBadD.Rows(row).Item("Col5").ToString
            dr("Col6") = dtPL_OthBadD.Rows(row).Item("Col6").ToString
            dr("Col7") = dtPL_OthBadD.Rows(row).Item("Col7").ToString
            dr("Col8") = dtPL_OthBadD.Rows(row).Item("Col8").ToString
            dr("Col9") = dtPL_OthBadD.Rows(row).Item("Col9").ToString
            dr("Col10") = dtPL_OthBadD.Rows(row).Item("Col10").ToString
            dr("ITRType") = ""
            dtPL.Rows.Add(dr)
        Next

        strNatbis = "Other operating revenues-Trading"
        ' Trading-account revenue rows are still tagged with AccountType "PL"; only their header
        ' text sets them apart from the profit-and-loss rows.
        For row As Integer = 0 To dtPL_TR_OOR.Rows.Count - 1
            dr = dtPL.NewRow()

            dr("AssesseeNo") = intFinAss.ToString
            dr("FY") = strFY
            dr("Header") = GetHeaderText(dtPL_TR_OOR.Rows(row).Item("Description").ToString)
            dr("BusinessName") = ""
            dr("AccountType") = "PL"
            dr("Discription") = dtPL_TR_OOR.Rows(row).Item("Col1").ToString
            dr("Amount") = dtPL_TR_OOR.Rows(row).Item("Col2").ToString
            dtPL.Rows.Add(dr)
        Next
        strNatbis = "Other direct expenses-Trading"
        ' Direct trading expenses use the same row shape as the revenue rows above and are added
        ' last.
        For row As Integer = 0 To dtPL_TR_ODE.Rows.Count - 1
            dr = dtPL.NewRow()

            dr("AssesseeNo") = intFinAss.ToString
            dr("FY") = strFY
            dr("Header") = GetHeaderText(dtPL_TR_ODE.Rows(row).Item("Description").ToString)
            dr("BusinessName") = ""
            dr("AccountType") = "PL"
            dr("Discription") = dtPL_TR_ODE.Rows(row).Item("Col1").ToString
            dr("Amount") = dtPL_TR_ODE.Rows(row).Item("Col2").ToString
            dtPL.Rows.Add(dr)
        Next
        ' Writes all the rows added above back under the select stored in strsql. Because dtPL
        ' started empty, every row goes in as an insert.
        UpdateDataSet(strsql, dtPL)
    End Sub
    ''' <summary>
    ''' Turns a section code into its display header through an exact match against six known codes.
    ''' For example, "PL_BadD" becomes "Bad debts-PL Account". A code with no matching Case, such as
    ''' "XYZ", is returned unchanged.
    ''' </summary>
    Function GetHeaderText(ByVal Header As String) As String
        Select Case Header
            Case "PL_AOI"
                Header = "Any other income-PL Account"
            Case "PL_OthEx"
                Header = "Other Expences-PL Account"
            Case "PL_BadD"
                Header = "Bad debts-PL Account"
            Case "PL_OthBadD"
                ' PL_OthBadD maps to a short tag instead of a readable label, unlike the other
                ' five codes.
                Header = "PLBaddbts"
            Case "PL_TR_OOR"
                Header = "Other operating revenues-Trading"
            Case "PL_TR_ODE"
                Header = "Other direct expenses-Trading"
        End Select
        Return Header
    End Function

End Class
