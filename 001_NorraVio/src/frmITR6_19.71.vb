' Works out house-property income one sheet column at a time and totals every column into summary
' text boxes. It also chains TextChanged handlers: changing the total or the current-year losses
' sets the balance after set-off, and that change in turn sets gross total income. Several
' handlers write spreadsheet cells and then call a sheet's Change handler directly with Nothing
' arguments so that dependent text boxes refresh. Row insert and delete act on the spread held in
' TPITRMod1.activeSpread, and a delete is followed by that sheet's recalculation handler.
Imports System.Math
Imports System.Xml
Imports System.IO
Imports Microsoft.Office.Interop
Imports OpenQA.Selenium.By
Imports OpenQA.Selenium
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes column intCol, then rebuilds every total from scratch. Example: row 9 = 100000,
    ''' row 10 = 5000 and row 11 = 15000 give row 12 = 20000 and row 13 = 80000. If row 4 is "True"
    ''' and row 5 is 0.5, row 14 = 40000. Row 15 is then 12000, row 17 = 12000 + row 16, and row 19
    ''' = row 14 - row 17 + row 18.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Short)
        Dim dblHpRev As Double = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        Dim dblMTax As Double = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)
        Dim dblInt As Double = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)
        Dim dblBC As Double
        dblBC = dblMTax + dblInt
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = dblBC
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = (dblHpRev - dblBC)
        ' Row 13 is scaled by the row-5 factor only when row 4 equals "True". Otherwise row 13 is
        ' just rounded.
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        End If
        ' The 30% amount applies only to a positive row 14. A zero or negative value gives 0
        ' rather than a negative amount.
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = Round(Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3)
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If
        sprHouseProperty_Sheet1.Cells(17, intCol).Value = (Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value))
        sprHouseProperty_Sheet1.Cells(19, intCol).Value = (Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(18, intCol).Value))

        ' The totals must be cleared because each loop pass adds to the box's current text.
        ' Val("") is 0, so the first addition starts from zero, and without the reset a second run
        ' would double every total.
        txtTotalAnnualLetableValue.Text = ""
        txtRentUnrealised.Text = ""
        txtTaxesPaidToLA.Text = ""
        txtTotalBPlusC.Text = ""
        txtTotalBalance.Text = ""
        txTownedPropertyValue.Text = ""
        txtTotal30Perct.Text = ""
        txtTotalInterestPayable.Text = ""
        txtTotalHPIncome.Text = ""
        txtHPArrears.Text = ""
        txtTotalHousePropIncome.Text = ""
        Dim CntRw As Integer
        ' Only columns 1 through NonEmptyColumnCount - 1 are summed, so column 0 is never added
        ' into the totals.
        For CntRw = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells(9, CntRw).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells(10, CntRw).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells(11, CntRw).Value)
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells(12, CntRw).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells(13, CntRw).Value)
            ' Rows 14 and 19 are rounded again as they are added, so their totals are sums of
            ' whole numbers.
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + (Round(Val(sprHouseProperty_Sheet1.Cells(14, CntRw).Value)))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells(15, CntRw).Value)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells(16, CntRw).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells(17, CntRw).Value)
            txtHPArrears.Text = Val(txtHPArrears.Text) + Val(sprHouseProperty_Sheet1.Cells(18, CntRw).Value)
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + (Round(Val(sprHouseProperty_Sheet1.Cells(19, CntRw).Value)))
        Next
    End Sub
    ''' <summary>
    ''' Toggles the tenant group box. Each time it is shown, it is moved, resized and brought in
    ''' front of the other controls.
    ''' </summary>
    Private Sub btnTenantDetails_Click(sender As System.Object, e As System.EventArgs) Handles btnTenantDetails.Click
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            grbTenant.Location = New Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New System.Drawing.Size(428, 155)
        Else
            grbTenant.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Hides the panel, adds column 5 of every non-empty row of sprDeduct9 and writes the sum to
    ''' sprLTCG cell (97, 4). The Double starts at 0, so an empty sheet writes 0.
    ''' </summary>
    Private Sub btnLTCG9_Click(sender As System.Object, e As System.EventArgs) Handles btnLTCG9.Click
        pnlLTCG9.Visible = False
        Dim strInterNatAmt As Double
        Dim intRow As Short
        For intRow = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
            strInterNatAmt = strInterNatAmt + Val(sprDeduct9_Sheet1.Cells(intRow, 5).Value)
        Next
        sprLTCG_Sheet1.Cells(97, 4).Value = strInterNatAmt
        ' The Change handler is called directly because setting the cell from code does not run
        ' the capital-gains recalculation here.
        sprLTCG_Change(Nothing, Nothing)
    End Sub
    Private Sub txtDTAA_TextChanged(sender As Object, e As EventArgs) Handles txtDTAA.TextChanged
    End Sub
    Private Sub picValidateXML_Click(sender As System.Object, e As System.EventArgs) Handles picValidateXML.Click
        Dim v As New XMLValidation
        ' Passes "6" to select this return's validation.
        v.ITRSelection("6", "")
    End Sub
    Private Sub picValidateXML_MouseEnter(sender As Object, e As EventArgs) Handles picValidateXML.MouseEnter
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub
    ''' <summary>
    ''' Copies row 12, columns 5 and 6, of the MAT credit sheet into the two text boxes. Blank cells
    ''' come through Val as 0.
    ''' </summary>
    Private Sub sprMATC_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprMATC.Change
        txtAmtTaxCredUs115JAA.Text = Val(sprMATC_Sheet1.Cells(12, 5).Value)
        txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Val(sprMATC_Sheet1.Cells(12, 6).Value)
    End Sub
    ''' <summary>
    ''' Copies column 10 from rows 1, 2, 3, 5 and 6. Row 4 is skipped, and the values are assigned
    ''' without Val.
    ''' </summary>
    Private Sub sprCGSetOffLOsses_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        txtSTCG15Per.Text = sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value
        txtSTCG30Per.Text = sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value
        txtSTGCAppRate.Text = sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value
        txtLTCG15Per.Text = sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value
        txtLTCG20Per.Text = sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value
    End Sub
    Private Sub txtBalanceAftSetOff_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBalanceAftSetOff.TextChanged
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = (Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text))
        End If
    End Sub
    ''' <summary>
    ''' When the total exceeds current-year losses, the difference goes to the balance, and
    ''' otherwise the balance is 0. Setting txtBalanceAftSetOff fires its own TextChanged, which
    ''' recomputes gross total income.
    ''' </summary>
    Private Sub txtTotal_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotal.TextChanged
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) > 0 Then
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        Else
            txtBalanceAftSetOff.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Same rule as the txtTotal handler, so editing either input refreshes the balance.
    ''' </summary>
    Private Sub txtLossesOfCurrentYear_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLossesOfCurrentYear.TextChanged
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) > 0 Then
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        Else
            txtBalanceAftSetOff.Text = 0
        End If
    End Sub
    Private Sub txtBfLossesSetOff_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBfLossesSetOff.TextChanged
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub
    ''' <summary>
    ''' Handles both tax boxes. Only one of the two outputs can be non-zero. For example, 115JB tax
    ''' = 30000 and other tax = 20000 give cell (11, 2) = 10000 and txtAmtOfTaxWithCred = 0. Equal
    ''' values give 0 in both.
    ''' </summary>
    Private Sub txtTaxOthProvCurrAssYr_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTaxOthProvCurrAssYr.TextChanged, txtTaxUs115JBCurrAssYr.TextChanged
        If Val(txtTaxUs115JBCurrAssYr.Text) > Val(txtTaxOthProvCurrAssYr.Text) Then
            sprMATC_Sheet1.Cells(11, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)
        Else
            sprMATC_Sheet1.Cells(11, 2).Value = 0
        End If
        If Val(txtTaxOthProvCurrAssYr.Text) > Val(txtTaxUs115JBCurrAssYr.Text) Then
            txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
        Else
            txtAmtOfTaxWithCred.Text = 0
        End If
        ' Refreshes the text boxes fed from MAT credit row 12 after cell (11, 2) is written.
        sprMATC_Change(Nothing, Nothing)
    End Sub
    Private Sub mnuInsertRow_Click(sender As System.Object, e As System.EventArgs) Handles mnuInsertRow.Click
        ' Inserts into whichever spread TPITRMod1 holds as active, so the menu follows the last
        ' active sheet.
        TPITRMod1.InsertRows(TPITRMod1.activeSpread)
    End Sub
    Private Sub mnuDeleteRow_Click(sender As System.Object, e As System.EventArgs) Handles mnuDeleteRow.Click
        ' Rows are never deleted from the house-property sheet through this menu.
        If TPITRMod1.activeSpread.Name = "sprHouseProperty" Then
            Exit Sub
        End If
        TPITRMod1.DeleteRows(TPITRMod1.activeSpread)
        ' After a delete, the matching Change handler reruns so its totals drop the removed rows.
        ' Spreads not listed here get no recalculation.
        Select Case TPITRMod1.activeSpread.Name
            Case "sprOSOther"
                sprOSOther_Change(Nothing, Nothing)
            Case "sprOS2"
                sprOS2_Change(Nothing, Nothing)
            Case "sprDeduction"
                sprDeduction_Change(Nothing, Nothing)
            Case "spr80GA"
                spr80GA_Change(Nothing, Nothing)
            Case "spr80GB"
                spr80GB_Change(Nothing, Nothing)
            Case "spr80GC"
                spr80GC_Change(Nothing, Nothing)
            Case "spr80GD"
                spr80GD_Change(Nothing, Nothing)
            Case "sprIncChargebleIT3"
                sprIncChargebleIT3_Change(Nothing, Nothing)
            Case "sprAdvanceTax"
                sprAdvanceTax_Change(Nothing, Nothing)
            Case "sprTDS16A"
                sprTDS16A_Change(Nothing, Nothing)
            Case "sprTDS26QB"
                sprTDS26QB_Change(Nothing, Nothing)
            Case "sprTCS"
                sprTCS_Change(Nothing, Nothing)
            Case "sprITR2SchdTR"
                sprITR2SchdTR_Change(Nothing, Nothing)
            Case "sprSchUD"
                sprSchUD_Change(Nothing, Nothing)
            Case "sprSch10AA"
                sprSch10AA_Change(Nothing, Nothing)
            Case "sprIASDetails"
                sprIASDetails_Change(Nothing, Nothing)
            Case "sprSchICDS"
                sprSchICDS_Change(Nothing, Nothing)
        End Select
    End Sub

End Class
