' Moves one assessee's advance-tax working for one assessment year between this form's grids and
' text boxes and the database, keyed by intAssesseeNo and strAY. Loading fills the instalment grid
' from challan records and the capital-gain grid from AdvTaxCalcCGBreakup. SaveData replaces that
' pair's rows in three tables, one after another, by deleting them and inserting the current
' screen values. Every routine builds its query in the shared StrSql and sends errors to a handler
' that logs the method label, reports, and exits. Two text-change handlers keep txtTaxAfterTDS in
' step, and button hover handlers share one visual routine.
Imports System.Math

Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprAdvanceTax from challans with ChallanNo '280' and TypeOfPayment '100', one grid row
    ''' per record from row 0, in InstallmentNo order.
    ''' </summary>
    Private Sub LoadAdvTaxDetails()
        'load Advance tax details
        On Error GoTo ErrPart
        Dim i As Integer
        Dim rstAdv1 As New DataTable
        StrSql = "Select * From Challan Where ChallanNo = '280' AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND TypeOfPayment = '100' order by InstallmentNo "
        rstAdv1 = Connect.GetTable(StrSql)
        ' With no matching records the grid is left as it was; existing rows are not cleared.
        If rstAdv1.Rows.Count > 0 Then

            For i = 0 To rstAdv1.Rows.Count - 1
                ' Grows the sheet so one blank row always stays below the last filled row. For
                ' example, with RowCount 4 and five records, i=3 raises it to 5 and i=4 raises it
                ' to 6.
                If i >= sprAdvanceTax_Sheet1.RowCount - 1 Then
                    sprAdvanceTax_Sheet1.RowCount += 1
                End If
                sprAdvanceTax_Sheet1.Cells(i, 0).Value = rstAdv1.Rows(i).Item("InstallmentNo").ToString
                sprAdvanceTax_Sheet1.Cells(i, 1).Text = rstAdv1.Rows(i).Item("BankName").ToString
                sprAdvanceTax_Sheet1.Cells(i, 2).Value = rstAdv1.Rows(i).Item("BSRCode").ToString
                sprAdvanceTax_Sheet1.Cells(i, 3).Value = rstAdv1.Rows(i).Item("ChallanDate").ToString
                ' Column 4 holds the challan serial number, and SaveData later stores it as
                ' ChallanNo; column 1 is saved back as BankBranchName.
                sprAdvanceTax_Sheet1.Cells(i, 4).Value = rstAdv1.Rows(i).Item("ChallanSrNo").ToString
                sprAdvanceTax_Sheet1.Cells(i, 5).Value = rstAdv1.Rows(i).Item("Total").ToString
            Next
        End If

ExitPart:
        Exit Sub
ErrPart:
        Dim a As String = "FrmAdvanceTax- LoadAdvTaxDetails()"
        ClsError.LogError(a)
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub

    ''' <summary>
    ''' Copies stored capital-gain rows into grid rows 0..n-1, columns 1 to 7, in the order the
    ''' query returns them. Column 0 is not written, and no rows are added.
    ''' </summary>
    Private Sub LoadCGBreakUp()
        'Capital Gain BreakUp
        On Error GoTo ErrPart
        Dim i As Integer
        Dim rstCGBreakUp As New DataTable
        StrSql = "Select * from AdvTaxCalcCGBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        rstCGBreakUp = Connect.GetTable(StrSql)

        If rstCGBreakUp.Rows.Count > 0 Then
            For i = 0 To rstCGBreakUp.Rows.Count - 1
                ' Val turns blank or non-numeric text into 0 and keeps a numeric prefix, so
                ' "12abc" gives 12.
                sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value = Val(rstCGBreakUp.Rows(i).Item("LTCG10").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value = Val(rstCGBreakUp.Rows(i).Item("LTCG20").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value = Val(rstCGBreakUp.Rows(i).Item("STCG15").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value = Val(rstCGBreakUp.Rows(i).Item("STCG30").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value = Val(rstCGBreakUp.Rows(i).Item("STCGAppRate").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i, 6).Value = Val(rstCGBreakUp.Rows(i).Item("STCG20").ToString)
                sprCapitalGainBreakUp_Sheet1.Cells(i, 7).Value = Val(rstCGBreakUp.Rows(i).Item("LTCG125").ToString)
            Next
        End If

ExitPart:
        Exit Sub
ErrPart:
        Dim a As String = "FrmAdvanceTax- LoadCGBreakUp()"
        ClsError.LogError(a)
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub

    ''' <summary>
    ''' Saves the form in three stages: summary figures, instalment rows, then capital-gain rows. An
    ''' error in any stage skips the later stages, while deletes already run stay in effect.
    ''' </summary>
    Private Sub SaveData()
        On Error GoTo ErrPart

        Dim i As Integer
        Dim rstAdvTaxDetails As New DataTable
        'To save the values in Advance tax table
        StrSql = "Delete from AdvanceTaxCalcDetails where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AdvanceTaxCalcDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        rstAdvTaxDetails = Connect.GetTable(StrSql)
        Dim myDR As DataRow = rstAdvTaxDetails.NewRow
        myDR("AssesseeNo") = intAssesseeNo.ToString
        myDR("AY") = strAY.ToString
        ' Every text box goes through Val, so an empty box is stored as 0 rather than failing the
        ' save.
        myDR("SalaryIncome") = Val(txtSalIncome.Text)
        myDR("HPIncome") = Val(txtHPIncome.Text)
        myDR("BusinessIncome") = Val(txtBussIncome.Text)
        myDR("BusinessProfession") = Val(txtBusinessIncome.Text)
        myDR("SpeculationBusiness") = Val(txtSpeculationBusiness.Text)
        myDR("CGIncome") = Val(txtCGIncome.Text)
        myDR("OtherSourceIncome") = Val(txtOtherSource.Text)
        myDR("CasualIncome") = Val(txtCasualIncome.Text)
        myDR("RaceHorseIncome") = Val(txtRaceHorse.Text)
        myDR("ClubingIncome") = Val(txtClubingIncome.Text)
        myDR("Dedcution") = Val(txtDedcution.Text)
        myDR("AgriIncome") = Val(txtAgri.Text)
        myDR("TaxableIncome") = Val(txtTaxableIncome.Text)
        myDR("Tax") = Val(txtTax.Text)
        myDR("Rebate") = Val(txtRebate.Text)
        myDR("Relief") = Val(txtRelief.Text)
        myDR("TaxAfterRebate") = Val(txtTaxAfterRebate.Text)
        myDR("SC") = Val(txtSC.Text)
        myDR("Cess") = Val(txtCess.Text)
        myDR("TDS") = Val(txtTDS.Text)
        myDR("TaxAfterTDS") = Val(txtTaxAfterTDS.Text)
        myDR("AdvTax15Jun") = Val(txtAdvTax15Jun.Text)
        myDR("AdvTax15Sep") = Val(txtAdvTax15Sep.Text)
        myDR("AdvTax15Dec") = Val(txtAdvTax15Dec.Text)
        myDR("AdvTax15Mar") = Val(txtAdvTax15Mar.Text)
        ' Fixed rows of sprTaxDetails map to income categories, with column 1 as income and column
        ' 2 as tax. Row 1 is winnings, 2 is STCG, 3 regular, 4 NRI, 6 listed securities and 7
        ' other assets; rows 0, 5 and 8 are not stored.
        myDR("WinningIncome") = Val(sprTaxDetails_Sheet1.Cells(1, 1).Value)
        myDR("WinningTax") = Val(sprTaxDetails_Sheet1.Cells(1, 2).Value)
        myDR("STCGIncome") = Val(sprTaxDetails_Sheet1.Cells(2, 1).Value)
        myDR("STCGTax") = Val(sprTaxDetails_Sheet1.Cells(2, 2).Value)
        myDR("RegularIncome") = Val(sprTaxDetails_Sheet1.Cells(3, 1).Value)
        myDR("RegularTax") = Val(sprTaxDetails_Sheet1.Cells(3, 2).Value)
        myDR("NRIIncome") = Val(sprTaxDetails_Sheet1.Cells(4, 1).Value)
        myDR("NRITax") = Val(sprTaxDetails_Sheet1.Cells(4, 2).Value)
        myDR("ListedSecIncome") = Val(sprTaxDetails_Sheet1.Cells(6, 1).Value)
        myDR("ListedSecTax") = Val(sprTaxDetails_Sheet1.Cells(6, 2).Value)
        myDR("OthAssestIncome") = Val(sprTaxDetails_Sheet1.Cells(7, 1).Value)
        myDR("OthAssetTax") = Val(sprTaxDetails_Sheet1.Cells(7, 2).Value)
        ' This is a string comparison, which orders correctly only while years keep the "YYYY-YY"
        ' form. "2024-25" falls below the bound and "2026-27" above it.
        If strAY >= "2025-26" Then
            ' Rows 9 and 10 are saved only for the later years, rounded to whole numbers.
            ' Math.Round on a Double rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
            myDR("LTCG125Income") = Round(Val(sprTaxDetails_Sheet1.Cells(9, 1).Value))
            myDR("LTCG125Tax") = Round(Val(sprTaxDetails_Sheet1.Cells(9, 2).Value))
            myDR("STCG20Income") = Round(Val(sprTaxDetails_Sheet1.Cells(10, 1).Value))
            myDR("STCG20Tax") = Round(Val(sprTaxDetails_Sheet1.Cells(10, 2).Value))
        End If
        rstAdvTaxDetails.Rows.Add(myDR)
        Connect.UpdateDataSet(StrSql, rstAdvTaxDetails)
        rstAdvTaxDetails.Clear()

        'To save the values in Advance tax details table
        StrSql = "Delete from AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        rstAdvTaxDetails = Connect.GetTable(StrSql)
        ' The loop stops at NonEmptyRowCount, so the trailing blank row kept by LoadAdvTaxDetails
        ' is not saved.
        For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            myDR = rstAdvTaxDetails.NewRow
            myDR("AssesseeNo") = intAssesseeNo.ToString
            myDR("AY") = strAY.ToString
            myDR("InstallmentNo") = Val(sprAdvanceTax_Sheet1.Cells(i, 0).Text)
            myDR("BankBranchName") = (sprAdvanceTax_Sheet1.Cells(i, 1).Text)
            ' Val keeps only the numeric part of BSR code and challan number text, so any
            ' non-digit characters are lost on save.
            myDR("BSRCode") = Val(sprAdvanceTax_Sheet1.Cells(i, 2).Text)
            myDR("ChallanDate") = (sprAdvanceTax_Sheet1.Cells(i, 3).Text)
            myDR("ChallanNo") = Val(sprAdvanceTax_Sheet1.Cells(i, 4).Text)
            myDR("ChallanAmount") = Val(sprAdvanceTax_Sheet1.Cells(i, 5).Value)
            rstAdvTaxDetails.Rows.Add(myDR)
        Next i
        Connect.UpdateDataSet(StrSql, rstAdvTaxDetails)
        rstAdvTaxDetails.Clear()

        'To save the values in Advance tax CG BreakUp table
        StrSql = "Delete from AdvTaxCalcCGBreakup where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AdvTaxCalcCGBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        rstAdvTaxDetails = Connect.GetTable(StrSql)
        ' Always writes eight rows, grid rows 0 to 7, whatever their content; blank grid rows are
        ' saved as zeros. InstallmentNo holds the row index as text, from "0" to "7".
        For i = 0 To 7
            myDR = rstAdvTaxDetails.NewRow
            myDR("AssesseeNo") = intAssesseeNo.ToString
            myDR("AY") = strAY.ToString
            myDR("InstallmentNo") = i.ToString
            myDR("LTCG10") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value)
            myDR("LTCG20") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value)
            myDR("STCG15") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value)
            myDR("STCG30") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value)
            myDR("STCGAppRate") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value)
            myDR("STCG20") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 6).Value)
            myDR("LTCG125") = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 7).Value)
            rstAdvTaxDetails.Rows.Add(myDR)
        Next
        Connect.UpdateDataSet(StrSql, rstAdvTaxDetails)

ExitPart:
        Exit Sub
' Reached from any failing statement above; after reporting, Resume ExitPart clears the error and
' leaves without running the remaining steps.
ErrPart:
        Dim a As String = "FrmAdvanceTax- SaveData()"
        ClsError.LogError(a)
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub

    ''' <summary>
    ''' Both this handler and the TDS one recompute the same difference, so editing either box
    ''' refreshes the result. For example, "15000" and "4000" give "11000", and an empty box counts
    ''' as 0.
    ''' </summary>
    Private Sub txtTaxSC_TextChanged(sender As Object, e As EventArgs) Handles txtTaxSC.TextChanged
        txtTaxAfterTDS.Text = Val(txtTaxSC.Text) - Val(txtTDS.Text)
    End Sub

    Private Sub txtTDS_TextChanged(sender As Object, e As EventArgs) Handles txtTDS.TextChanged
        txtTaxAfterTDS.Text = Val(txtTaxSC.Text) - Val(txtTDS.Text)
    End Sub

    ''' <summary>
    ''' Each hover and leave handler below passes its button as sender to the shared MouseHoverEvent
    ''' or MouseLeaveEvent, so all these buttons react to the mouse in the same way.
    ''' </summary>
    Private Sub btn15Dec_MouseHover(sender As Object, e As EventArgs) Handles btn15Dec.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btn15Dec_MouseLeave(sender As Object, e As EventArgs) Handles btn15Dec.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btn15Jun_MouseHover(sender As Object, e As EventArgs) Handles btn15Jun.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btn15Jun_MouseLeave(sender As Object, e As EventArgs) Handles btn15Jun.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btn15Mar_MouseHover(sender As Object, e As EventArgs) Handles btn15Mar.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btn15Mar_MouseLeave(sender As Object, e As EventArgs) Handles btn15Mar.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btn15Sep_MouseHover(sender As Object, e As EventArgs) Handles btn15Sep.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btn15Sep_MouseLeave(sender As Object, e As EventArgs) Handles btn15Sep.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnBP_MouseHover(sender As Object, e As EventArgs) Handles btnBP.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnBP_MouseLeave(sender As Object, e As EventArgs) Handles btnBP.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnCG_MouseHover(sender As Object, e As EventArgs) Handles btnCG.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnCG_MouseLeave(sender As Object, e As EventArgs) Handles btnCG.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnOS_MouseHover(sender As Object, e As EventArgs) Handles btnOS.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnOS_MouseLeave(sender As Object, e As EventArgs) Handles btnOS.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnTax_MouseHover(sender As Object, e As EventArgs) Handles btnTax.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnTax_MouseLeave(sender As Object, e As EventArgs) Handles btnTax.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

End Class
