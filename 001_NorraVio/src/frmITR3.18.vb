' Keeps the ITR-3 form's running totals in step with what the user types into its FarPoint Spread
' grids and text boxes, and launches the linked e-filing and accounting tools. Most handlers
' rebuild a total from scratch on each change: they zero or blank a target, add up a fixed column
' with Val, and write the result back. Totals chain through the form's controls, so one write can
' start the next recalculation, as the capital-gains deduction boxes do for the claimed total.
' Advance handlers add a row when the user moves past the last cell, which gives the Change
' handlers more rows to sum.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc
Imports ElvaTec
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS.XML
Imports Syncfusion.DocIO.ReaderWriter
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Drawing.SystemIcons

Imports System.ComponentModel

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits the column-1 total of the ICDS grid into a positive or a negative box, leaving the
    ''' other at 0, then copies both into the OI grid. Example: rows 500 and -800 give -300, so the
    ''' negative box shows 300, the total box shows 0, and OI cells (2,4) and (3,4) get 0 and 300.
    ''' </summary>
    Private Sub sprSchICDS_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchICDS.Change
        ' Both boxes are reset first, because only one of them is written below and the other must
        ' not keep a stale figure.
        txtSchICDSTotalNegative.Text = CStr(0)
        txtSchICDSTotal.Text = CStr(0)
        Dim curTotal As Double = 0
        ' NonEmptyRowCount reaches up to the last row that holds data, so blank rows in between
        ' are read by Val as 0.
        For intRow As Short = 0 To sprSchICDS_Sheet1.NonEmptyRowCount - 1
            curTotal = curTotal + Val(sprSchICDS_Sheet1.Cells(intRow, 1).Value)
        Next

        If curTotal < 0 Then
            txtSchICDSTotalNegative.Text = CStr(-curTotal)
        Else
            txtSchICDSTotal.Text = CStr(curTotal)
        End If
        ' Val on the box text turns any leftover blank into 0 before it is stored in the OI grid.
        sprOI_Sheet1.Cells(2, 4).Text = CStr(Val(txtSchICDSTotal.Text))
        sprOI_Sheet1.Cells(3, 4).Text = CStr(Val(txtSchICDSTotalNegative.Text))
    End Sub

    Private Sub sprSchICDS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchICDS.MouseDown
        ' Records which grid the user last pressed in, through the form-level activeSpread, so
        ' shared actions know which grid to work on.
        activeSpread = sprSchICDS
    End Sub

    ''' <summary>
    ''' Loads the login details into the browser form's labels before showing it. The ITR label is 3
    ''' only for status "HUF" and 4 for any other status.
    ''' </summary>
    Private Sub lblDITLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDITLogin.Click
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        If cboStatus.Text = "HUF" Then
            frmWebBrowser.lblITR.Text = "3"
        Else
            frmWebBrowser.lblITR.Text = "4"
        End If
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        ' Trim removes the outer spaces left when the first or last name is blank, but a blank
        ' middle name still leaves a double space inside.
        frmWebBrowser.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        ' The audited label is set only when the answer is "Yes" and is never set back here, so an
        ' earlier "1" stays on the browser form.
        If cboSec44ABabYesNo.Text = "Yes" Then frmWebBrowser.lblAudited.Text = "1"
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
    End Sub

    ''' <summary>
    ''' A new BackgroundWorker is made on each click, so the upload runs off the UI thread and each
    ''' further click starts its own upload.
    ''' </summary>
    Private Sub lblChrome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblChrome.Click
        Dim worker As New BackgroundWorker()
        AddHandler worker.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler worker.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted
        worker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It fills a login object from form-level state and the PAN box,
    ''' fixed to Chrome, ITR-3 and the Upload task, then makes one upload call.
    ''' </summary>
    Private Sub bwDitLogin_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Dim objDIT As New ElvaTec.clsLogin

        objDIT.intAssesseeNo = intAssesseeNo
        objDIT.strAY = strAY
        objDIT.strPAN = txtPAN.Text
        objDIT.strPWD = strefilingPwd
        objDIT.strWebBrowser = "Chrome"
        objDIT.strITR = "ITR-3"
        objDIT.strTask = "Upload"
        Call objDIT.DIT_Upload_Return()
    End Sub

    Private Sub bwDitLogin_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
    End Sub
    ''' <summary>
    ''' Row 6 of column 1 holds the sum of rows 0 to 5. The gross other-income box adds that
    ''' subtotal, every column-1 value in the OS-other grid, and row 13. Example: rows 0 to 5 hold
    ''' 100, 200, 0, 0, 0, 0, so row 6 is 300; with 1000 in the OS-other grid and 50 in row 13, the
    ''' box shows 1350 and the 115BBE box shows 300.
    ''' </summary>
    Private Sub sprOtherGross_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherGross.Change
        sprOtherGross_Sheet1.Cells(6, 1).Value = Val(sprOtherGross_Sheet1.Cells(0, 1).Value) + Val(sprOtherGross_Sheet1.Cells(1, 1).Value) + Val(sprOtherGross_Sheet1.Cells(2, 1).Value) + Val(sprOtherGross_Sheet1.Cells(3, 1).Value) + Val(sprOtherGross_Sheet1.Cells(4, 1).Value) + Val(sprOtherGross_Sheet1.Cells(5, 1).Value)
        txtOtherGrossIncome.Text = CStr(0)
        For intRow As Short = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            ' The running sum goes back and forth through the box's Text. Option Strict Off lets
            ' the Double be written to Text without a cast.
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(intRow, 1).Value)
        Next
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value) + Val(sprOtherGross_Sheet1.Cells(13, 1).Value)
        txtOS115BBE.Text = CStr(Val(sprOtherGross_Sheet1.Cells(6, 1).Value))

    End Sub

    ''' <summary>
    ''' Same body as the Change handler, so totals update while a cell is being typed in, not only
    ''' after it is committed. A change to one copy must be made in the other too.
    ''' </summary>
    Private Sub sprOtherGross_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOtherGross.EditChange
        sprOtherGross_Sheet1.Cells(6, 1).Value = Val(sprOtherGross_Sheet1.Cells(0, 1).Value) + Val(sprOtherGross_Sheet1.Cells(1, 1).Value) + Val(sprOtherGross_Sheet1.Cells(2, 1).Value) + Val(sprOtherGross_Sheet1.Cells(3, 1).Value) + Val(sprOtherGross_Sheet1.Cells(4, 1).Value) + Val(sprOtherGross_Sheet1.Cells(5, 1).Value)
        txtOtherGrossIncome.Text = CStr(0)
        For intRow As Short = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(intRow, 1).Value)
        Next
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value) + Val(sprOtherGross_Sheet1.Cells(13, 1).Value)
        txtOS115BBE.Text = CStr(Val(sprOtherGross_Sheet1.Cells(6, 1).Value))
    End Sub

    ''' <summary>
    ''' AdvanceNext is true when the user tabs or enters past the last cell, so a new blank row is
    ''' added and entry can go on without a separate insert step.
    ''' </summary>
    Private Sub sprImmovableAsset_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprImmovableAsset.Advance
        If e.AdvanceNext Then
            sprImmovableAsset_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Builds the Schedule AL total from three grids: column 9 of the immovable-asset grid, column
    ''' 10 of the AOP-details grid, and rows 1 to 9 of the movable-asset grid's column 1. Row 0 of
    ''' that grid is not added.
    ''' </summary>
    Private Sub CalScheduleAL()
        ' Reset first, because the loops below add onto the box's current text.
        txtScheduleAL.Text = CStr(0)
        Dim intRow As Short
        For intRow = 0 To sprImmovableAsset_Sheet1.NonEmptyRowCount - 1
            txtScheduleAL.Text = Val(txtScheduleAL.Text) + Val(sprImmovableAsset_Sheet1.Cells(intRow, 9).Value)
        Next
        For intRow = 0 To sprAOPDetails_Sheet1.NonEmptyRowCount - 1
            txtScheduleAL.Text = Val(txtScheduleAL.Text) + Val(sprAOPDetails_Sheet1.Cells(intRow, 10).Value)
        Next
        txtScheduleAL.Text = Val(txtScheduleAL.Text) + Val(sprSchAlMobable_Sheet1.Cells(1, 1).Value) + Val(sprSchAlMobable_Sheet1.Cells(2, 1).Value) + Val(sprSchAlMobable_Sheet1.Cells(3, 1).Value) + Val(sprSchAlMobable_Sheet1.Cells(4, 1).Value) + Val(sprSchAlMobable_Sheet1.Cells(5, 1).Value) + Val(sprSchAlMobable_Sheet1.Cells(6, 1).Value) + Val(sprSchAlMobable_Sheet1.Cells(7, 1).Value) + Val(sprSchAlMobable_Sheet1.Cells(8, 1).Value) + Val(sprSchAlMobable_Sheet1.Cells(9, 1).Value)
    End Sub
    Private Sub sprImmovableAsset_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprImmovableAsset.EditChange
    End Sub


    Private Sub sprAOPDetails_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAOPDetails.EditChange
    End Sub

    Private Sub sprSchAlMobable_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchAlMobable.EditChange
    End Sub

    ''' <summary>
    ''' Rebuilds cell (39,5) of the business-profession schedule from column 1 of the securities
    ''' grid. It starts from 0 so that edits to existing rows do not add twice.
    ''' </summary>
    Private Sub sprBPSec_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBPSec.EditChange
        sprSchBP_Sheet1.Cells(39, 5).Value = 0
        For intRow As Short = 0 To sprBPSec_Sheet1.NonEmptyRowCount - 1
            sprSchBP_Sheet1.Cells(39, 5).Value = Val(sprSchBP_Sheet1.Cells(39, 5).Value) + Val(sprBPSec_Sheet1.Cells(intRow, 1).Value)
        Next

    End Sub

    Private Sub sprBankForeign_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBankForeign.MouseDown
        activeSpread = sprBankForeign
    End Sub

    ''' <summary>
    ''' Starts the external Financial Desktop program from the application folder. Its arguments are
    ''' the financial year, the assessee number and "Fin", separated by spaces, then "P" when
    ''' LicenseType is "P" and "D" for any other licence type.
    ''' </summary>
    Private Sub picFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFin.Click
        If LicenseType = "P" Then
            Process.Start(System.Windows.Forms.Application.StartupPath & "\Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " Fin P")
        Else
            Process.Start(System.Windows.Forms.Application.StartupPath & "\Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " Fin D")
        End If
    End Sub

    Private Sub btnBussMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBussMaster.Click
        frmBusinessMasterCode.Show()
        frmBusinessMasterCode.BringToFront()
    End Sub

    Private Sub sprSTCG_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSTCG.CellClick

    End Sub

    ''' <summary>
    ''' Part not chargeable equals the DTAA total minus the part taxed at special rate. Example:
    ''' total 5000 and special 2000 give 3000. The special amount is also copied into the DTAA rate
    ''' box.
    ''' </summary>
    Private Sub txtSTCGSpecialRateIndiaDTAA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSTCGSpecialRateIndiaDTAA.TextChanged
        txtSTCGNotChargeableToTaxDTAA.Text = Val(txtTotalSTCGDTAA.Text) - Val(txtSTCGSpecialRateIndiaDTAA.Text)
        txtSTCGDTAARate.Text = txtSTCGSpecialRateIndiaDTAA.Text

    End Sub

    ''' <summary>
    ''' Same rule as the short-term box above, applied to long-term gains: total minus special-rate
    ''' part, then the special amount is copied to the rate box.
    ''' </summary>
    Private Sub txtLTCGSpecialRateIndiaDTAA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTCGSpecialRateIndiaDTAA.TextChanged
        txtLTCGNotChargeableTaxDTAA.Text = Val(txtTotalLTCGDTAA.Text) - Val(txtLTCGSpecialRateIndiaDTAA.Text)
        txtLTCGDTAARate.Text = txtLTCGSpecialRateIndiaDTAA.Text
    End Sub

    ''' <summary>
    ''' Rebuilds the long-term DTAA total from column 0 of this grid and then recalculates the
    ''' not-chargeable part. That part is not handled by the text-changed handler above, which fires
    ''' only when the special-rate box changes.
    ''' </summary>
    Private Sub sprDeduct9_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduct9.Change
        Dim Total As Double = 0
        For intRow As Short = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
            sprDeduct8_Sheet1.Cells(intRow, 9).Text = IIf(Val(sprDeduct9_Sheet1.Cells(intRow, 5).Value) > Val(sprDeduct9_Sheet1.Cells(intRow, 8).Value), Val(sprDeduct9_Sheet1.Cells(intRow, 8).Value), Val(sprDeduct9_Sheet1.Cells(intRow, 5).Value))
            Total = Total + Val(sprDeduct9_Sheet1.Cells(intRow, 0).Value)
        Next

        ' Math.Round uses banker's rounding by default, so 1234.5 becomes 1234 and 1235.5 becomes
        ' 1236.
        txtTotalLTCGDTAA.Text = CStr(Math.Round(Total, 0))
        ' Recomputed here because a new total changes the not-chargeable figure even when the
        ' special-rate part is unchanged.
        txtLTCGNotChargeableTaxDTAA.Text = Val(txtTotalLTCGDTAA.Text) - Val(txtLTCGSpecialRateIndiaDTAA.Text)

    End Sub

    ''' <summary>
    ''' Each capital-gains deduction grid from here on grows by one row when the user advances past
    ''' its last cell, the same way as the immovable-asset grid.
    ''' </summary>
    Private Sub sprCGDeduction54_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54.Advance
        If e.AdvanceNext Then
            sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprCGDeduction54B_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54B.Advance
        If e.AdvanceNext Then
            sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1
        End If

    End Sub

    Private Sub sprCGDeduction54D_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54D.Advance
        If e.AdvanceNext Then
            sprCGDeduction54D_Sheet1.RowCount = sprCGDeduction54D_Sheet1.RowCount + 1
        End If

    End Sub

    Private Sub sprCGDeduction54EC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54EC.Advance
        If e.AdvanceNext Then
            sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1
        End If

    End Sub

    Private Sub sprCGDeduction54EE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54EE.Advance
        If e.AdvanceNext Then
            sprCGDeduction54EE_Sheet1.RowCount = sprCGDeduction54EE_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprCGDeduction54F_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54F.Advance
        If e.AdvanceNext Then
            sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprCGDeduction54G_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54G.Advance
        If e.AdvanceNext Then
            sprCGDeduction54G_Sheet1.RowCount = sprCGDeduction54G_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprCGDeduction54GA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54GA.Advance
        If e.AdvanceNext Then
            sprCGDeduction54GA_Sheet1.RowCount = sprCGDeduction54GA_Sheet1.RowCount + 1
        End If

    End Sub
    Private Sub sprCGDeduction115F_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction115F.Advance
        If e.AdvanceNext Then
            sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1
        End If

    End Sub

    ''' <summary>
    ''' The total is cleared to an empty string, not "0", so a grid with no data leaves the box
    ''' blank. Val still reads that blank as 0 in the grand total.
    ''' </summary>
    Private Sub sprCGDeduction54_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54.Change
        txtTotalDeduction54.Text = ""
        For i As Integer = 0 To sprCGDeduction54_Sheet1.NonEmptyRowCount - 1
            ' Each write to the box fires the shared TextChanged handler below, so the claimed
            ' total is recalculated once per row and ends on the full sum.
            txtTotalDeduction54.Text = Val(txtTotalDeduction54.Text) + Val(sprCGDeduction54_Sheet1.Cells(i, 4).Value)
        Next

    End Sub

    Private Sub sprCGDeduction54B_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54B.Change
        txtTotalDeduction54B.Text = ""
        For i As Integer = 0 To sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54B.Text = Val(txtTotalDeduction54B.Text) + Val(sprCGDeduction54B_Sheet1.Cells(i, 4).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54D_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54D.Change
        txtTotalDeduction54D.Text = ""
        For i As Integer = 0 To sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54D.Text = Val(txtTotalDeduction54D.Text) + Val(sprCGDeduction54D_Sheet1.Cells(i, 4).Value)
        Next
    End Sub

    ''' <summary>
    ''' The 54EC, 54EE and 115F grids sum column 3, while the other deduction grids sum column 4.
    ''' </summary>
    Private Sub sprCGDeduction54EC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54EC.Change
        txtTotalDeduction54EC.Text = ""
        For i As Integer = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54EC.Text = Val(txtTotalDeduction54EC.Text) + Val(sprCGDeduction54EC_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54EE_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54EE.Change
        txtTotalDeduction54EE.Text = ""
        For i As Integer = 0 To sprCGDeduction54EE_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54EE.Text = Val(txtTotalDeduction54EE.Text) + Val(sprCGDeduction54EE_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    Private Sub sprCGDeduction115F_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction115F.Change
        txtTotalDeduction115F.Text = ""
        For i As Integer = 0 To sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction115F.Text = Val(txtTotalDeduction115F.Text) + Val(sprCGDeduction115F_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54F_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54F.Change
        txtTotalDeduction54F.Text = ""
        For i As Integer = 0 To sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54F.Text = Val(txtTotalDeduction54F.Text) + Val(sprCGDeduction54F_Sheet1.Cells(i, 4).Value)
        Next

    End Sub

    Private Sub sprCGDeduction54G_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54G.Change
        txtTotalDeduction54G.Text = ""
        For i As Integer = 0 To sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54G.Text = Val(txtTotalDeduction54G.Text) + Val(sprCGDeduction54G_Sheet1.Cells(i, 4).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54GA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54GA.Change
        txtTotalDeduction54GA.Text = ""
        For i As Integer = 0 To sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54GA.Text = Val(txtTotalDeduction54GA.Text) + Val(sprCGDeduction54GA_Sheet1.Cells(i, 4).Value)
        Next
    End Sub

    ''' <summary>
    ''' One handler serves all nine deduction boxes and always adds all nine, so whichever box
    ''' changed, the claimed total is complete. Example: 54 = 200000 and 54EC = 50000 with the rest
    ''' blank give 250000.
    ''' </summary>
    Private Sub txtTotalDeduction54_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalDeduction54.TextChanged, txtTotalDeduction54EC.TextChanged, txtTotalDeduction54EE.TextChanged, txtTotalDeduction54F.TextChanged, txtTotalDeduction54G.TextChanged, txtTotalDeduction54GA.TextChanged, txtTotalDeduction54B.TextChanged, txtTotalDeduction54D.TextChanged, txtTotalDeduction115F.TextChanged
        txtTotalDeductClaim.Text = Val(txtTotalDeduction54.Text) + Val(txtTotalDeduction54B.Text) + Val(txtTotalDeduction54D.Text) + Val(txtTotalDeduction54EC.Text) + Val(txtTotalDeduction54EE.Text) + Val(txtTotalDeduction54F.Text) + Val(txtTotalDeduction54G.Text) + Val(txtTotalDeduction54GA.Text) + Val(txtTotalDeduction115F.Text)
    End Sub

    Private Sub sprOtherExemptDetails_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprOtherExemptDetails.Advance
        If e.AdvanceNext Then
            sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Each row is rounded on its own before it is added, so the sum can differ from rounding the
    ''' whole. Example: 10.5 and 11.5 become 10 and 12, giving 22.
    ''' </summary>
    Private Sub sprOtherExemptDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherExemptDetails.Change
        txtOtherExemptIncome.Text = ""
        For RowCtr As Short = 0 To sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
            txtOtherExemptIncome.Text = Val(txtOtherExemptIncome.Text) + Math.Round(Val(sprOtherExemptDetails_Sheet1.Cells(RowCtr, 1).Value), 0)
        Next
    End Sub

    ''' <summary>
    ''' Adds a row to the deduction grid when the user advances past its last cell, so further
    ''' entries can be typed in.
    ''' </summary>
    Private Sub sprDeduction_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext Then
            sprDeduction_Sheet1.RowCount = sprDeduction_Sheet1.RowCount + 1
        End If
    End Sub

End Class
