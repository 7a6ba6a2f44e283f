Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.ComponentModel
Imports System.Data.Odbc
Imports ElvaTec
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS.XML
Imports Syncfusion.DocIO.ReaderWriter
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.SystemIcons
Imports System.Xml
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports DITTaxUtility
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Word
' Members this form calls or its events need but holds nowhere, taken from the form of the same return in another
' year or part (the source is named above each one).
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub btnSaveToComputation_Click(sender As Object, e As EventArgs) Handles btnSaveToComputation.Click
        ' Imported returns save at once, with no prompt and no success message. Otherwise the user
        ' must confirm, because the save replaces the incomes and tax details already in the
        ' computation.
        If blnImportITR = True Then
            ' blnIsMySql picks the saver. False uses clsSaveData and True uses clsSaveMysqlData,
            ' and both get the same "2" argument.
            If blnIsMySql = False Then
                Dim objClsSaveMysqlData As New clsSaveData
                objClsSaveMysqlData.SaveToDataBase("2")
                objClsSaveMysqlData = Nothing
            Else
                Dim objClsSaveMysqlData As New clsSaveMysqlData
                objClsSaveMysqlData.SaveToDataBase("2")
                objClsSaveMysqlData = Nothing
            End If
        Else
            If MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If blnIsMySql = False Then
                    Dim objClsSaveMysqlData As New clsSaveData
                    objClsSaveMysqlData.SaveToDataBase("2")
                    objClsSaveMysqlData = Nothing
                Else
                    Dim objClsSaveMysqlData As New clsSaveMysqlData
                    objClsSaveMysqlData.SaveToDataBase("2")
                    objClsSaveMysqlData = Nothing
                End If
                MsgBox("Data Saved Successfully..")

            End If
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.47.vb: this form calls it and has no copy of its own.
    Private Sub bwDitLogin_DoWork(sender As Object, e As DoWorkEventArgs)
        Dim UpReturn As New ElvaTec.clsLogin

        UpReturn.intAssesseeNo = intAssesseeNo
        UpReturn.strAY = strAY
        UpReturn.strPAN = txtPAN.Text
        UpReturn.strPWD = strefilingPwd
        UpReturn.strXMLFile = strITRFile
        ' This path always uploads through Chrome as an ITR-2 return, using the XML file in
        ' strITRFile.
        UpReturn.strWebBrowser = "Chrome"
        UpReturn.strITR = "ITR-2"
        UpReturn.strTask = "Upload"

        UpReturn.DIT_Upload_Return()
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.47.vb: this form calls it and has no copy of its own.
    Private Sub bwDitLogin_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)

    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.47.vb: this form calls it and has no copy of its own.
    Private Sub sprBankForeign_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprBankForeign
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction115F_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduction115F.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction115F_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction115F.Change
        txtTotalDeduction115F.Text = ""

        Dim result As Integer

        For result = 0 To sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1
            ' The amount column for this grid is 3.
            txtTotalDeduction115F.Text = Val(txtTotalDeduction115F.Text) + Math.Round(Val(sprCGDeduction115F_Sheet1.Cells(result, 3).Value), 0)

        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54B_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduction54B.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54B_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54B.Change
        txtTotalDeduction54B.Text = ""

        Dim result As Integer

        For result = 0 To sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54B.Text = Val(txtTotalDeduction54B.Text) + Math.Round(Val(sprCGDeduction54B_Sheet1.Cells(result, 4).Value), 0)

        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54EC_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduction54EC.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54EC_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54EC.Change
        txtTotalDeduction54EC.Text = ""

        Dim result As Integer

        For result = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1
            ' The amount column here is 3, not 4 as in the 54, 54B and 54F grids.
            txtTotalDeduction54EC.Text = Val(txtTotalDeduction54EC.Text) + Math.Round(Val(sprCGDeduction54EC_Sheet1.Cells(result, 3).Value), 0)

        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR3.18.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54EE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54EE.Advance
        If e.AdvanceNext Then
            sprCGDeduction54EE_Sheet1.RowCount = sprCGDeduction54EE_Sheet1.RowCount + 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.51.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54EE_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54EE.Change
        ' The box is blanked first because Val("") is 0, so the box then holds a running total
        ' built from column 3 of each row.
        txtTotalDeduction54EE.Text = ""
        For i As Int16 = 0 To sprCGDeduction54EE_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54EE.Text = Val(txtTotalDeduction54EE.Text) + Val(sprCGDeduction54EE_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54F_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduction54F.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54F_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54F.Change
        txtTotalDeduction54F.Text = ""

        Dim result As Integer

        For result = 0 To sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54F.Text = Val(txtTotalDeduction54F.Text) + Math.Round(Val(sprCGDeduction54F_Sheet1.Cells(result, 4).Value), 0)

        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54GB_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduction54GB.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54GB_Sheet1.RowCount = sprCGDeduction54GB_Sheet1.RowCount + 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54GB_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54GB.Change
        txtTotalDeduction54GB.Text = ""

        Dim result As Integer

        For result = 0 To sprCGDeduction54GB_Sheet1.NonEmptyRowCount - 1
            ' The amount column for this grid is 7.
            txtTotalDeduction54GB.Text = Val(txtTotalDeduction54GB.Text) + Math.Round(Val(sprCGDeduction54GB_Sheet1.Cells(result, 7).Value), 0)

        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduction54.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprCGDeduction54_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54.Change
        ' The box is cleared first so that Val reads 0 at the start of the sum. Only rows below
        ' NonEmptyRowCount are read.
        txtTotalDeduction54.Text = ""

        Dim result As Integer

        For result = 0 To sprCGDeduction54_Sheet1.NonEmptyRowCount - 1
            ' Each row is rounded before it is added, e.g. 1000.4 and 250.6 give 1000 + 251 =
            ' 1251. Math.Round rounds halves to even, so 250.5 gives 250 and 251.5 gives 252. Each
            ' assignment also fires the combined handler below, so txtTotalDeductClaim is
            ' recalculated once per row.
            txtTotalDeduction54.Text = Val(txtTotalDeduction54.Text) + Math.Round(Val(sprCGDeduction54_Sheet1.Cells(result, 4).Value), 0)

        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.47.vb: this form calls it and has no copy of its own.
    Private Sub sprImmovableAsset_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then

            sprImmovableAsset_Sheet1.RowCount += 1

        End If

    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.47.vb: this form calls it and has no copy of its own.
    Private Sub sprImmovableAsset_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        MaximiseSpread(sprImmovableAsset)
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.47.vb: this form calls it and has no copy of its own.
    Private Sub sprImmovableAsset_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        MinimisedSprad(sprImmovableAsset)
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.47.vb: this form calls it and has no copy of its own.
    Private Sub sprImmovableAsset_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprImmovableAsset
    End Sub

    ' Taken from 011_SelriLia/src/frmITR2.10.vb: this form calls it and has no copy of its own.
    Private Sub sprOS2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOS2.MouseDown
        activeSpread = sprOS2
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprOSOther_Enter(sender As Object, e As EventArgs) Handles sprOSOther.Enter
        ' MaximiseSpread on Enter is paired with MinimisedSprad on Leave.
        MaximiseSpread(sprOSOther)


    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprOSOther_Leave(sender As Object, e As EventArgs) Handles sprOSOther.Leave
        MinimisedSprad(sprOSOther)

    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.47.vb: this form calls it and has no copy of its own.
    Private Sub sprOtherAllowanceDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOtherAllowanceDetails.Advance
        If e.AdvanceNext Then

            ' Adds a row at the end so the user can keep moving forward past the last row.
            sprOtherAllowanceDetails_Sheet1.RowCount += 1

        End If

    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.47.vb: this form calls it and has no copy of its own.
    Private Sub sprOtherAllowanceDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherAllowanceDetails.Change
        Dim i As Short

        ' Starting from "" leaves the box empty, not "0", when the sheet has no rows. Val("") is
        ' 0, so the first addition still works.
        txtTotalOtherAllowance.Text = ""
        For i = 0 To sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
            ' Column 1 holds the allowance amount.
            txtTotalOtherAllowance.Text = CStr(Val(txtTotalOtherAllowance.Text) + Val(sprOtherAllowanceDetails_Sheet1.Cells(i, 1).Value))
        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprOtherAllowanceDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOtherAllowanceDetails.MouseDown
        ' This records the grid last clicked in activeSpread.
        activeSpread = sprOtherAllowanceDetails
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprOtherExemptDetails_Advance(sender As Object, e As AdvanceEventArgs) Handles sprOtherExemptDetails.Advance
        If e.AdvanceNext = True Then
            sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprOtherExemptDetails_Change(sender As Object, e As ChangeEventArgs) Handles sprOtherExemptDetails.Change
        txtOtherExemptIncome.Text = ""

        Dim result As Integer

        For result = 0 To sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
            txtOtherExemptIncome.Text = Val(txtOtherExemptIncome.Text) + Math.Round(Val(sprOtherExemptDetails_Sheet1.Cells(result, 1).Value), 0)

        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR3.18.vb: this form calls it and has no copy of its own.
    Private Sub sprOtherGross_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherGross.Change
        ' Row 6 is the sum of rows 0 to 5. It must be written before lines below read it back.
        sprOtherGross_Sheet1.Cells(6, 1).Value = Val(sprOtherGross_Sheet1.Cells(0, 1).Value) + Val(sprOtherGross_Sheet1.Cells(1, 1).Value) + Val(sprOtherGross_Sheet1.Cells(2, 1).Value) + Val(sprOtherGross_Sheet1.Cells(3, 1).Value) + Val(sprOtherGross_Sheet1.Cells(4, 1).Value) + Val(sprOtherGross_Sheet1.Cells(5, 1).Value)
        txtOtherGrossIncome.Text = CStr(0)
        For intRow As Short = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(intRow, 1).Value)
        Next
        ' The grand total is the sprOSOther rows plus row 6 and row 13. Rows 7 to 12 are left out.
        ' For example, other rows of 100, a row-6 sum of 400 and a row-13 value of 50 give 550.
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value) + Val(sprOtherGross_Sheet1.Cells(13, 1).Value)
        txtOS115BBE.Text = CStr(Val(sprOtherGross_Sheet1.Cells(6, 1).Value))

    End Sub

    ' Taken from 011_SelriLia/src/frmITR2.24.vb: this form calls it and has no copy of its own.
    Private Sub sprSTCG2_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSTCG2.ComboCloseUp
        Dim cy As String = ""
        If sprSTCG2_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            cy = sprSTCG2_Sheet1.Cells(e.Row, 0).Text
            sprSTCG2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(cy, "-")(0))
            sprSTCG2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(cy, "-")(1))
        End If
        ' Moves entry on to column 2 whether or not the text was split.
        sprSTCG2_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS16A_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprTDS16A.EditChange
        ' Column 14 = columns 4 + 5 + 7 minus columns 8 and 10, e.g. 1000 + 200 + 50 - 100 - 30 =
        ' 1120. It is recalculated on every edit in that row.
        sprTDS16A_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS16A_Sheet1.Cells(e.Row, 4).Value) + Val(sprTDS16A_Sheet1.Cells(e.Row, 5).Value) + Val(sprTDS16A_Sheet1.Cells(e.Row, 7).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 8).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 10).Value)
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS26QB_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprTDS26QB.EditChange
        ' Same row formula as sprTDS16A.
        sprTDS26QB_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS26QB_Sheet1.Cells(e.Row, 4).Value) + Val(sprTDS26QB_Sheet1.Cells(e.Row, 5).Value) + Val(sprTDS26QB_Sheet1.Cells(e.Row, 7).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 8).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 10).Value)

    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub txtLTCGSpecialRateIndiaDTAA_TextChanged(sender As Object, e As EventArgs) Handles txtLTCGSpecialRateIndiaDTAA.TextChanged
        ' Same rule for LTCG, e.g. 80000 total with 30000 at special rate leaves 50000.
        txtLTCGNotChargeableTaxDTAA.Text = Val(txtTotalLTCGDTAA.Text) - Val(txtLTCGSpecialRateIndiaDTAA.Text)
        txtLTCGSpecialRateDTAA.Text = txtLTCGSpecialRateIndiaDTAA.Text
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6.74.vb: this form calls it and has no copy of its own.
    Private Sub txtOSTermDeposit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOSotherinterest.TextChanged, txtOSTaxRefund.TextChanged, txtOSTermDeposit.TextChanged
        txtInterestIncome.Text = Val(txtOSTermDeposit.Text) + Val(txtOSTaxRefund.Text) + Val(txtOSotherinterest.Text)
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub txtSTCGSpecialRateIndiaDTAA_TextChanged(sender As Object, e As EventArgs) Handles txtSTCGSpecialRateIndiaDTAA.TextChanged
        ' Not-chargeable STCG is the DTAA total less the part taxed at special rate in India, e.g.
        ' 50000 - 20000 = 30000. Blank or non-numeric boxes count as 0 through Val. This runs only
        ' when the India box changes, not when the total changes.
        txtSTCGNotChargeableToTaxDTAA.Text = Val(txtTotalSTCGDTAA.Text) - Val(txtSTCGSpecialRateIndiaDTAA.Text)
        txtSTCGSpecialRateDTAA.Text = txtSTCGSpecialRateIndiaDTAA.Text
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.47.vb: this form calls it and has no copy of its own.
    Private Sub txtSurcharge25per_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged, txtSurcharge25per.TextChanged
        ' The total surcharge is recomputed whenever either part changes.
        txtTotSurcharge.Text = Val(txtSurcharge.Text) + Val(txtSurcharge25per.Text)
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub txtTotalDeduction54_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeduction54.TextChanged, txtTotalDeduction54B.TextChanged, txtTotalDeduction54EC.TextChanged, txtTotalDeduction54F.TextChanged, txtTotalDeduction54GB.TextChanged, txtTotalDeduction115F.TextChanged, txtTotalDeduction54EE.TextChanged
        txtTotalDeductClaim.Text = Val(txtTotalDeduction54.Text) + Val(txtTotalDeduction54B.Text) + Val(txtTotalDeduction54EC.Text) + Val(txtTotalDeduction54F.Text) + Val(txtTotalDeduction54GB.Text) + Val(txtTotalDeduction115F.Text) + Val(txtTotalDeduction54EE.Text)

    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.48.vb: this form calls it and has no copy of its own.
    Private Sub txtTotalElgDonation_TextChanged(sender As Object, e As EventArgs) Handles txtTotalElgDonation.TextChanged
        ' txt80GAllowable mirrors the eligible donation total, so a value typed into it is
        ' replaced the next time that total changes. The assignment also refreshes
        ' txtTotalDeductionAllowable.
        txt80GAllowable.Text = txtTotalElgDonation.Text
    End Sub
End Class
