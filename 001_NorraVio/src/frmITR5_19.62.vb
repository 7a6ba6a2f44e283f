' Event handlers of the ITR-5 entry form keep derived totals in step with what the user types:
' grid Change handlers re-add the numeric cells of a grid into summary text boxes, and TextChanged
' handlers re-add those boxes into higher totals. Each assignment to a text box raises its own
' TextChanged, so one edit ripples down a chain; for example, the interest boxes feed
' txtInterestIncome, which feeds txtOtherGrossIncome, then txtIncomeFrmOthSrc, then
' txtOtherIncomeOthSource and finally txtOtherSourceIncome. Advance handlers add a row to a grid
' when the user moves past its end, and MouseDown handlers record the clicked grid in the shared
' activeSpread. The remaining handlers open the login window, start the financial program, fill in
' auditor details from the database and save the return data for computation.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports NorraVio.ExcelData
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes both PTI totals from scratch on any cell edit. Both boxes are reset, then columns
    ''' 4 (income) and 5 (TDS) of each row up to NonEmptyRowCount are added. Val turns blank or
    ''' non-numeric cells into 0, so rows 100/10 and 250/25 leave the boxes at 350 and 35.
    ''' </summary>
    Private Sub sprPTI_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPTI.Change
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0
        For LoopI As Short = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1 Step 1
            ' The running total lives in the text box itself and is re-read with Val on each pass,
            ' so the box shows each partial sum (0, 100, 350) as the loop runs.
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(LoopI, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(LoopI, 5).Value)
        Next

    End Sub

    Private Sub sprPTI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprPTI.MouseDown
        ' Stores this grid in activeSpread so any code that reads that variable acts on the grid
        ' the user last clicked.
        activeSpread = sprPTI
    End Sub

    ''' <summary>
    ''' Copies the date of birth, stored password, PAN as user id and name onto labels of the
    ''' default frmWebBrowser instance before showing it. The ITR label is always set to 5.
    ''' </summary>
    Private Sub lblDITLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDITLogin.Click
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        frmWebBrowser.lblITR.Text = 5
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        frmWebBrowser.lblName.Text = txtOrgName.Text
        ' The audited flag is written only when the combo text is exactly "Yes"; any other value
        ' leaves lblAudited as it already was.
        If cboSec44ABabYesNo.Text = "Yes" Then
            frmWebBrowser.lblAudited.Text = 1
        End If
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached with AddHandler. Each call creates a
    ''' new BackgroundWorker and wires its handlers, so the upload in bwDitLogin_DoWork runs off the
    ''' UI thread.
    ''' </summary>
    Private Sub lblChrome_Click(sender As Object, e As EventArgs)
        Dim bwDitLogin As New System.ComponentModel.BackgroundWorker
        AddHandler bwDitLogin.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler bwDitLogin.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted
        bwDitLogin.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. It fills a clsLogin with the assessee number, assessment year,
    ''' PAN, stored password and ITR file path, fixes browser, form and task to Chrome, ITR-5 and
    ''' Upload, then calls DIT_Upload_Return.
    ''' </summary>
    Private Sub bwDitLogin_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim objLogin As New ElvaTec.clsLogin
        objLogin.intAssesseeNo = intAssesseeNo
        objLogin.strAY = strAY
        objLogin.strPAN = txtPAN.Text
        objLogin.strPWD = strefilingPwd
        objLogin.strXMLFile = strITRFile
        objLogin.strWebBrowser = "Chrome"
        objLogin.strITR = "ITR-5"
        objLogin.strTask = "Upload"
        objLogin.DIT_Upload_Return()

    End Sub

    ''' <summary>
    ''' Nothing is done on completion; e.Result and e.Error are not read.
    ''' </summary>
    Private Sub bwDitLogin_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)


    End Sub

    ''' <summary>
    ''' A change to either surcharge box refreshes the total, so 1200 and 300 give 1500.
    ''' </summary>
    Private Sub txtSurcharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged, txtSur25.TextChanged
        txtTotSurcharge.Text = Val(txtSurcharge.Text) + Val(txtSur25.Text)
    End Sub

    ''' <summary>
    ''' Advance fires when the user moves past the last cell. A forward move appends one row so
    ''' entry can continue, and a backward move adds nothing. The other Advance handlers follow the
    ''' same pattern.
    ''' </summary>
    Private Sub sprSchICDS_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchICDS.Advance
        If e.AdvanceNext Then
            sprSchICDS_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchICDS_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchICDS.MouseDown
        activeSpread = sprSchICDS
    End Sub

    Private Sub sprExempt_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOtherExemptDetails.Advance
        If e.AdvanceNext Then
            sprOtherExemptDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sums column 1 of the exempt-income grid into txtOtherExemptIncome. The box is reset to 0
    ''' first, so deleted amounts drop out of the total.
    ''' </summary>
    Private Sub sprExempt_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherExemptDetails.Change
        Dim lnCtr As Short
        txtOtherExemptIncome.Text = 0
        For lnCtr = 0 To sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1 Step 1
            txtOtherExemptIncome.Text = Val(txtOtherExemptIncome.Text) + Val(sprOtherExemptDetails_Sheet1.Cells(lnCtr, 1).Value)

        Next lnCtr
    End Sub

    ''' <summary>
    ''' Starts the financial program from the application folder with the financial year, the
    ''' assessee number and "Fin", followed by P when LicenseType is "P" and D for any other value.
    ''' </summary>
    Private Sub picFin_Click(sender As Object, e As EventArgs) Handles picFin.Click
        If LicenseType = "P" Then
            Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFY + " " + intAssesseeNo.ToString + " Fin P")
        Else
            Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFY + " " + intAssesseeNo.ToString + " Fin D")
        End If
    End Sub

    ''' <summary>
    ''' A change to any of the six deduction totals re-adds all six into txtTotalDeductClaim; empty
    ''' boxes count as 0 through Val.
    ''' </summary>
    Private Sub txtTotalDeduction54B_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalDeduction54B.TextChanged, txtTotalDeduction54GA.TextChanged, txtTotalDeduction54G.TextChanged, txtTotalDeduction54EE.TextChanged, txtTotalDeduction54D.TextChanged, txtTotalDeduction54EC.TextChanged
        txtTotalDeductClaim.Text = Val(txtTotalDeduction54B.Text) + Val(txtTotalDeduction54D.Text) + Val(txtTotalDeduction54EE.Text) + Val(txtTotalDeduction54G.Text) + Val(txtTotalDeduction54GA.Text) + Val(txtTotalDeduction54EC.Text)
    End Sub

    Private Sub sprCGDeduction54B_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54B.Advance
        If e.AdvanceNext Then
            sprCGDeduction54B_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GGA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GGA.Advance
        If e.AdvanceNext Then
            spr80GGA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds four totals: column 6 goes to cash, 7 to other mode, 8 to the donation total and 9
    ''' to the eligible amount.
    ''' </summary>
    Private Sub spr80RA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80RA.Change
        Dim lnCtr As Short
        txt80RACash.Text = 0
        txt80RADonation.Text = 0
        txt80RAOthMode.Text = 0
        txt80RAEligibleDon.Text = 0

        For lnCtr = 0 To spr80RA_Sheet1.NonEmptyRowCount - 1 Step 1
            txt80RACash.Text = Val(txt80RACash.Text) + Val(spr80RA_Sheet1.Cells(lnCtr, 6).Value)
            txt80RAOthMode.Text = Val(txt80RAOthMode.Text) + Val(spr80RA_Sheet1.Cells(lnCtr, 7).Value)
            txt80RADonation.Text = Val(txt80RADonation.Text) + Val(spr80RA_Sheet1.Cells(lnCtr, 8).Value)
            txt80RAEligibleDon.Text = Val(txt80RAEligibleDon.Text) + Val(spr80RA_Sheet1.Cells(lnCtr, 9).Value)
        Next lnCtr
    End Sub

    ''' <summary>
    ''' Works like the 80RA grid shifted one column right: columns 7, 8, 9 and 10 feed cash, other
    ''' mode, donation and eligible amount.
    ''' </summary>
    Private Sub spr80GGA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GGA.Change
        Dim lnCtr As Short
        txt80GGACash.Text = 0
        txt80GGADonation.Text = 0
        txt80GGAEligibleDon.Text = 0
        txt80GGAOthMode.Text = 0

        For lnCtr = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1 Step 1
            txt80GGACash.Text = Val(txt80GGACash.Text) + Val(spr80GGA_Sheet1.Cells(lnCtr, 7).Value)
            txt80GGAOthMode.Text = Val(txt80GGAOthMode.Text) + Val(spr80GGA_Sheet1.Cells(lnCtr, 8).Value)
            txt80GGADonation.Text = Val(txt80GGADonation.Text) + Val(spr80GGA_Sheet1.Cells(lnCtr, 9).Value)
            txt80GGAEligibleDon.Text = Val(txt80GGAEligibleDon.Text) + Val(spr80GGA_Sheet1.Cells(lnCtr, 10).Value)

        Next lnCtr
    End Sub

    ''' <summary>
    ''' Puts the panel's DTAA amount into cell (57, 4) of the STCG grid as a button cell. The
    ''' caption is the raw text and the value is its Val. The handler then hides the panel and calls
    ''' sprSTCG_Change with Nothing arguments so the STCG totals pick up the new value, so that
    ''' handler must not rely on sender or e.
    ''' </summary>
    Private Sub btnSTCG4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSTCG4.Click
        Dim ButtonCell1 As New FarPoint.Win.Spread.CellType.ButtonCellType()
        ButtonCell1.Text = txtSTCGNotChargeableToTaxDTAA.Text
        sprSTCG_Sheet1.Cells(57, 4).CellType = ButtonCell1
        sprSTCG_Sheet1.Cells(57, 4).Value = Val(txtSTCGNotChargeableToTaxDTAA.Text)
        pnlSTCG4.Visible = False
        sprSTCG_Change(Nothing, Nothing)
    End Sub

    Private Sub btnBussMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBussMaster.Click
        frmBusinessMasterCode.Show()
        frmBusinessMasterCode.BringToFront()

    End Sub

    Private Sub sprCGDeduction54B_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54B.Change
        ' Reset to empty rather than 0, so with no rows the box stays blank; readers using Val
        ' still see 0. After the first pass the box holds a number.
        txtTotalDeduction54B.Text = ""

        For lnCtr As Integer = 0 To sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1 Step 1
            txtTotalDeduction54B.Text = Val(txtTotalDeduction54B.Text) + Val(sprCGDeduction54B_Sheet1.Cells(lnCtr, 4).Value)
        Next lnCtr
    End Sub

    Private Sub spr80P_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80P.Advance
        If e.AdvanceNext Then
            spr80P_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Column 1 feeds the 80P total and column 2 the eligible amount.
    ''' </summary>
    Private Sub spr80P_Change(sender As Object, e As ChangeEventArgs) Handles spr80P.Change
        Dim lnCtr As Short
        txt80PTotal.Text = 0
        txt80PEligiAmt.Text = 0
        For lnCtr = 0 To spr80P_Sheet1.NonEmptyRowCount - 1 Step 1
            txt80PTotal.Text = Val(txt80PTotal.Text) + Val(spr80P_Sheet1.Cells(lnCtr, 1).Value)
            txt80PEligiAmt.Text = Val(txt80PEligiAmt.Text) + Val(spr80P_Sheet1.Cells(lnCtr, 2).Value)
        Next lnCtr
    End Sub

    ''' <summary>
    ''' The amount here is read from column 3, whereas the 54B grid uses column 4.
    ''' </summary>
    Private Sub sprCGDeduction54EC_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54EC.Change
        txtTotalDeduction54EC.Text = ""

        For lnCtr As Integer = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1 Step 1
            txtTotalDeduction54EC.Text = Val(txtTotalDeduction54EC.Text) + Val(sprCGDeduction54EC_Sheet1.Cells(lnCtr, 3).Value)
        Next lnCtr
    End Sub

    Private Sub sprDeduct9_Advance1(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct9.Advance
        If e.AdvanceNext Then
            sprDeduct9_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Looks up the chosen auditor by name in the master table, doubling single quotes so a name
    ''' containing an apostrophe stays inside the SQL literal. Only the first matching row is used;
    ''' with no match, the membership number, PAN and firm fields keep their previous text.
    ''' </summary>
    Private Sub txtAuditorName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAuditorName.SelectedIndexChanged
        Dim dt As DataTable
        strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" + txtAuditorName.Text.Replace("'", "''") + "'"
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            txtAuditorMembershipNo.Text = dt.Rows(0).Item("Col11").ToString()
            mskAuditorPAN.Text = dt.Rows(0).Item("Col4").ToString()
            txtAuditorNameProprietorshipFirm.Text = dt.Rows(0).Item("Col5").ToString()
        End If

    End Sub

    ''' <summary>
    ''' Stores the checkbox state as the string "True" or "False" under the key AutoCalculatrDEP on
    ''' every toggle.
    ''' </summary>
    Private Sub chkAutoCalculatrDEM_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoCalculatrDEM.CheckedChanged
        If chkAutoCalculatrDEM.Checked = True Then
            AddUpdateApplicationSetting("AutoCalculatrDEP", "True")
        Else
            AddUpdateApplicationSetting("AutoCalculatrDEP", "False")
        End If
    End Sub


    ''' <summary>
    ''' When blnImportITR is set, the data is saved without a prompt or a success message; otherwise
    ''' the user must confirm first. In both paths blnIsMySql chooses clsSaveData or
    ''' clsSaveMysqlData, and SaveToDataBase gets "5". The lnAssNo it leaves behind is then passed
    ''' to SavePL_BS_DetailsinFin, so the save must come first.
    ''' </summary>
    Private Sub btnSaveToComputation_Click(sender As Object, e As EventArgs) Handles btnSaveToComputation.Click
        If blnImportITR = True Then
            If blnIsMySql = False Then
                Dim xmlW As New clsSaveData
                xmlW.SaveToDataBase("5")
                SavePL_BS_DetailsinFin(xmlW.lnAssNo.ToString)
                xmlW = Nothing
            Else
                Dim objXML As New clsSaveMysqlData
                objXML.SaveToDataBase("5")
                SavePL_BS_DetailsinFin(objXML.lnAssNo.ToString)
                objXML = Nothing
            End If

        Else
            If MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If blnIsMySql = False Then
                    Dim xmlW1 As New clsSaveData
                    xmlW1.SaveToDataBase("5")
                    SavePL_BS_DetailsinFin(xmlW1.lnAssNo.ToString)
                    xmlW1 = Nothing
                Else
                    Dim objXML As New clsSaveMysqlData
                    objXML.SaveToDataBase("5")
                    SavePL_BS_DetailsinFin(objXML.lnAssNo.ToString)
                    objXML = Nothing
                End If
                MsgBox("Data Saved Successfully..")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Column 1 is summed into txtOSOthers, whose TextChanged then refreshes the gross other-source
    ''' income.
    ''' </summary>
    Private Sub sprOSOther_Change(sender As Object, e As ChangeEventArgs) Handles sprOSOther.Change
        Dim LoopI As Short
        txtOSOthers.Text = 0
        For LoopI = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1 Step 1
            txtOSOthers.Text = Val(txtOSOthers.Text) + Val(sprOSOther_Sheet1.Cells(LoopI, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' Column 1 is summed into txtIncChrgAtSpecialRate, which feeds txtOSTotSI.
    ''' </summary>
    Private Sub sprOSSI_Change(sender As Object, e As ChangeEventArgs) Handles sprOSSI.Change
        txtIncChrgAtSpecialRate.Text = 0
        Dim LoopI As Short
        For LoopI = 0 To sprOSSI_Sheet1.NonEmptyRowCount - 1 Step 1
            txtIncChrgAtSpecialRate.Text = Val(txtIncChrgAtSpecialRate.Text) + Val(sprOSSI_Sheet1.Cells(LoopI, 1).Value)
        Next

    End Sub

    ''' <summary>
    ''' Gross other-source income is the sum of five boxes. Any one edit refreshes it, and the
    ''' result feeds the net calculation below.
    ''' </summary>
    Private Sub txtDividendsIncome_TextChanged(sender As Object, e As EventArgs) Handles txtDividendsIncome.TextChanged, txtInterestIncome.TextChanged,
        txtRentalIncome.TextChanged, txtTot562x.TextChanged, txtOSOthers.TextChanged
        txtOtherGrossIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtTot562x.Text) +
            Val(txtOSOthers.Text)
    End Sub

    ''' <summary>
    ''' Net other-source income subtracts txtTotalSec57 but adds txtOSDed58 and txtOSDed59: gross
    ''' 1000, 200, 50 and 0 give 850.
    ''' </summary>
    Private Sub txtOtherGrossIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherGrossIncome.TextChanged, txtTotalSec57.TextChanged,
        txtOSDed58.TextChanged, txtOSDed59.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtOtherGrossIncome.Text) - Val(txtTotalSec57.Text) + Val(txtOSDed58.Text) + Val(txtOSDed59.Text)
    End Sub

    ''' <summary>
    ''' Sums the six boxes txtOS68 through txtOS69D into txtOSTot115BBE, which feeds txtOSTotSI.
    ''' </summary>
    Private Sub txtOS68_TextChanged(sender As Object, e As EventArgs) Handles txtOS68.TextChanged, txtOS69.TextChanged, txtOS69A.TextChanged, txtOS69B.TextChanged, txtOS69C.TextChanged, txtOS69D.TextChanged
        txtOSTot115BBE.Text = Val(txtOS68.Text) + Val(txtOS69.Text) + Val(txtOS69A.Text) + Val(txtOS69B.Text) + Val(txtOS69C.Text) + Val(txtOS69D.Text)
    End Sub

    ''' <summary>
    ''' txtOSTotSI is the sum of five special-rate parts; a change here reruns the split in
    ''' txtIncomeFrmOthSrc_TextChanged.
    ''' </summary>
    Private Sub txtWinningFromLotteries_TextChanged(sender As Object, e As EventArgs) Handles txtWinningFromLotteries.TextChanged, txtOSTot115BBE.TextChanged, txtOSPFIncome.TextChanged, txtOS_SI_PassIncome.TextChanged, txtIncChrgAtSpecialRate.TextChanged
        txtOSTotSI.Text = Val(txtWinningFromLotteries.Text) + Val(txtOSTot115BBE.Text) + Val(txtOSPFIncome.Text) + Val(txtOS_SI_PassIncome.Text) + Val(txtIncChrgAtSpecialRate.Text)
    End Sub

    ''' <summary>
    ''' The race-horse balance is clamped at zero for display, and only a positive balance is added.
    ''' A balance of -300 leaves txtRaceHorseIncome at 0 and txtOtherSourceIncome equal to
    ''' txtOtherIncomeOthSource, while a balance of 500 adds 500.
    ''' </summary>
    Private Sub txtOtherIncomeOthSource_TextChanged(sender As Object, e As EventArgs) Handles txtOtherIncomeOthSource.TextChanged, txtBalanceRaceHorseIncome.TextChanged
        txtRaceHorseIncome.Text = IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + IIf(Val(txtBalanceRaceHorseIncome.Text) > 0, Val(txtBalanceRaceHorseIncome.Text), 0)
    End Sub

    ''' <summary>
    ''' Splits net other-source income by sign. A positive amount goes to txtOtherIncome and to cell
    ''' (12, 1) of the current-year set-off grid, with no loss. Zero or negative clears both and
    ''' records the loss as a positive number, so -400 gives txtOSLoss 400.
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(sender As Object, e As EventArgs) Handles txtIncomeFrmOthSrc.TextChanged, txtOSTotSI.TextChanged
        If Val(txtIncomeFrmOthSrc.Text) > 0 Then
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(12, 1).Value = Val(txtIncomeFrmOthSrc.Text)
            txtOSLoss.Text = 0
        Else
            txtOtherIncome.Text = 0
            txtOSLoss.Text = -Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(12, 1).Value = 0
        End If
        ' The special-rate total is copied across and added to the positive part of net income;
        ' writing txtOtherIncomeOthSource fires its handler, which adds in race-horse income. With
        ' special income 600, net -400 gives 600 and net 400 gives 1000.
        txtIncSplRate.Text = Val(txtOSTotSI.Text)
        txtOtherIncomeOthSource.Text = Val(txtOSTotSI.Text) + IIf(Val(txtIncomeFrmOthSrc.Text) < 0, 0, Val(txtIncomeFrmOthSrc.Text))

    End Sub

    Private Sub sprOSOther_Advance(sender As Object, e As AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext Then
            sprOSOther_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOSSI_Advance(sender As Object, e As AdvanceEventArgs) Handles sprOSSI.Advance
        If e.AdvanceNext Then
            sprOSSI_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOS2_Advance(sender As Object, e As AdvanceEventArgs) Handles sprOS2.Advance
        If e.AdvanceNext Then
            sprOS2_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Column 0 of each row up to NonEmptyRowCount is summed into txtDTAA; the last row index is
    ''' taken once before the loop.
    ''' </summary>
    Private Sub sprOS2_Change(sender As Object, e As ChangeEventArgs) Handles sprOS2.Change
        Dim LoopI As Short = 0
        txtDTAA.Text = 0
        Dim LastRow As Short = 0
        LastRow = sprOS2_Sheet1.NonEmptyRowCount - 1
        For LoopI = 0 To LastRow Step 1
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(LoopI, 0).Value)
        Next

    End Sub

    ''' <summary>
    ''' After a dropdown closes, a column-2 value containing a dash is split on its dashes. The
    ''' trimmed text before the first dash stays in column 2 and the trimmed second piece goes to
    ''' column 3, so "AAA - Bbb" becomes "AAA" and "Bbb". Text after a second dash is dropped.
    ''' </summary>
    Private Sub sprOS2_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim strPAN As String = ""
        If sprOS2_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
            strPAN = sprOS2_Sheet1.Cells(e.Row, 2).Text
            sprOS2_Sheet1.Cells(e.Row, 2).Text = Trim(Split(strPAN, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 3).Text = Trim(Split(strPAN, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' txtTot562x is the sum of these five boxes and feeds gross other-source income.
    ''' </summary>
    Private Sub txtOSaggrtvaluewithoutcons562x_TextChanged(sender As Object, e As EventArgs) Handles txtOSaggrtvaluewithoutcons562x.TextChanged, txtimmovpropwithoutcons562x.TextChanged, txtimmovpropinadeqcons562x.TextChanged, txtanyotherpropwithoutcons562x.TextChanged, txtanyotherpropinadeqcons562x.TextChanged
        txtTot562x.Text = Val(txtOSaggrtvaluewithoutcons562x.Text) + Val(txtimmovpropwithoutcons562x.Text) + Val(txtimmovpropinadeqcons562x.Text) + Val(txtanyotherpropwithoutcons562x.Text) + Val(txtanyotherpropinadeqcons562x.Text)
    End Sub

    ''' <summary>
    ''' Interest income is the sum of savings, term deposit, tax refund, other interest and
    ''' pass-through boxes, and feeds gross other-source income.
    ''' </summary>
    Private Sub txtOSbnksaving_TextChanged(sender As Object, e As EventArgs) Handles txtOSbnksaving.TextChanged, txtOSTermDeposit.TextChanged, txtOSTaxRefund.TextChanged, txtOSotherinterest.TextChanged, txtOSPassInc.TextChanged
        txtInterestIncome.Text = Val(txtOSbnksaving.Text) + Val(txtOSTermDeposit.Text) + Val(txtOSTaxRefund.Text) + Val(txtOSotherinterest.Text) + Val(txtOSPassInc.Text)
    End Sub

End Class
