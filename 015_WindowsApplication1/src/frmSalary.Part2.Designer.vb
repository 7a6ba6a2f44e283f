Partial Class frmSalary
    Inherits System.Windows.Forms.Form

    ' The part of frmSalary's view that InitializeComponent calls as InitializeComponentPart2 and that
    ' no file holds: the change monitor, and the places of the group boxes, panels and fields that
    ' no other part puts on the form, laid out plainly in pnlMain (the other parts keep their layout).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.FormChangedComponent1 = New WindowsApplication1.FormChangedComponent(Me.components)
        Me.pnlMain.Controls.Add(Me.GroupBox1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Location = New System.Drawing.Point(10, 1400)
        Me.GroupBox1.Size = New System.Drawing.Size(900, 200)
        Me.pnlMain.Controls.Add(Me.GroupBox18)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Location = New System.Drawing.Point(10, 1610)
        Me.GroupBox18.Size = New System.Drawing.Size(900, 200)
        Me.pnlMain.Controls.Add(Me.GroupBox20)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Location = New System.Drawing.Point(10, 1820)
        Me.GroupBox20.Size = New System.Drawing.Size(900, 200)
        Me.pnlMain.Controls.Add(Me.GroupBox21)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Location = New System.Drawing.Point(10, 2030)
        Me.GroupBox21.Size = New System.Drawing.Size(900, 200)
        Me.pnlMain.Controls.Add(Me.GroupBox22)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Location = New System.Drawing.Point(10, 2240)
        Me.GroupBox22.Size = New System.Drawing.Size(900, 200)
        Me.pnlMain.Controls.Add(Me.Panel2)
        Me.pnlMain.Controls.Add(Me.grbArrears)
        Me.pnlMain.Controls.Add(Me.grbEmployer)
        Me.pnlMain.Controls.Add(Me.grbForm16)
        Me.pnlMain.Controls.Add(Me.grbLeave)
        Me.grbLeave.Name = "grbLeave"
        Me.grbLeave.Location = New System.Drawing.Point(10, 2450)
        Me.grbLeave.Size = New System.Drawing.Size(900, 200)
        Me.pnlMain.Controls.Add(Me.grbSalaryDetails)
        Me.pnlMain.Controls.Add(Me.pnlAllowance)
        Me.pnlMain.Controls.Add(Me.pnlArrears)
        Me.pnlArrears.Name = "pnlArrears"
        Me.pnlArrears.Location = New System.Drawing.Point(10, 2660)
        Me.pnlArrears.Size = New System.Drawing.Size(900, 200)
        Me.pnlMain.Controls.Add(Me.pnlCompensation)
        Me.pnlCompensation.Name = "pnlCompensation"
        Me.pnlCompensation.Location = New System.Drawing.Point(10, 2870)
        Me.pnlCompensation.Size = New System.Drawing.Size(900, 200)
        Me.pnlMain.Controls.Add(Me.pnlOtherPerk)
        Me.pnlMain.Controls.Add(Me.pnlPerk)
        Me.pnlMain.Controls.Add(Me.Label42)
        Me.Label42.Name = "Label42"
        Me.Label42.Location = New System.Drawing.Point(10, 3080)
        Me.Label42.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label46)
        Me.Label46.Name = "Label46"
        Me.Label46.Location = New System.Drawing.Point(310, 3080)
        Me.Label46.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label47)
        Me.Label47.Name = "Label47"
        Me.Label47.Location = New System.Drawing.Point(610, 3080)
        Me.Label47.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label48)
        Me.Label48.Name = "Label48"
        Me.Label48.Location = New System.Drawing.Point(10, 3110)
        Me.Label48.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label49)
        Me.Label49.Name = "Label49"
        Me.Label49.Location = New System.Drawing.Point(310, 3110)
        Me.Label49.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label50)
        Me.Label50.Name = "Label50"
        Me.Label50.Location = New System.Drawing.Point(610, 3110)
        Me.Label50.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label51)
        Me.Label51.Name = "Label51"
        Me.Label51.Location = New System.Drawing.Point(10, 3140)
        Me.Label51.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label52)
        Me.Label52.Name = "Label52"
        Me.Label52.Location = New System.Drawing.Point(310, 3140)
        Me.Label52.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label53)
        Me.Label53.Name = "Label53"
        Me.Label53.Location = New System.Drawing.Point(610, 3140)
        Me.Label53.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label54)
        Me.Label54.Name = "Label54"
        Me.Label54.Location = New System.Drawing.Point(10, 3170)
        Me.Label54.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label55)
        Me.Label55.Name = "Label55"
        Me.Label55.Location = New System.Drawing.Point(310, 3170)
        Me.Label55.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label56)
        Me.Label56.Name = "Label56"
        Me.Label56.Location = New System.Drawing.Point(610, 3170)
        Me.Label56.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label58)
        Me.Label58.Name = "Label58"
        Me.Label58.Location = New System.Drawing.Point(10, 3200)
        Me.Label58.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label71)
        Me.Label71.Name = "Label71"
        Me.Label71.Location = New System.Drawing.Point(310, 3200)
        Me.Label71.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label72)
        Me.Label72.Name = "Label72"
        Me.Label72.Location = New System.Drawing.Point(610, 3200)
        Me.Label72.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label73)
        Me.Label73.Name = "Label73"
        Me.Label73.Location = New System.Drawing.Point(10, 3230)
        Me.Label73.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label74)
        Me.Label74.Name = "Label74"
        Me.Label74.Location = New System.Drawing.Point(310, 3230)
        Me.Label74.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.Label75)
        Me.pnlMain.Controls.Add(Me.Label76)
        Me.pnlMain.Controls.Add(Me.Label77)
        Me.pnlMain.Controls.Add(Me.Label78)
        Me.pnlMain.Controls.Add(Me.Label79)
        Me.pnlMain.Controls.Add(Me.Label80)
        Me.Label80.Name = "Label80"
        Me.Label80.Location = New System.Drawing.Point(610, 3230)
        Me.Label80.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.btnArrears)
        Me.pnlMain.Controls.Add(Me.btnBasic)
        Me.btnBasic.Name = "btnBasic"
        Me.btnBasic.Location = New System.Drawing.Point(10, 3260)
        Me.btnBasic.Text = "Basic"
        Me.btnBasic.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.btnCompensation)
        Me.btnCompensation.Name = "btnCompensation"
        Me.btnCompensation.Location = New System.Drawing.Point(310, 3260)
        Me.btnCompensation.Text = "Compensation"
        Me.btnCompensation.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.btnDeferred)
        Me.btnDeferred.Name = "btnDeferred"
        Me.btnDeferred.Location = New System.Drawing.Point(610, 3260)
        Me.btnDeferred.Text = "Deferred"
        Me.btnDeferred.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.btnLoadPYTaxableIncome)
        Me.pnlMain.Controls.Add(Me.btnPerk)
        Me.btnPerk.Name = "btnPerk"
        Me.btnPerk.Location = New System.Drawing.Point(10, 3290)
        Me.btnPerk.Text = "Perk"
        Me.btnPerk.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.btnPerquisite)
        Me.btnPerquisite.Name = "btnPerquisite"
        Me.btnPerquisite.Location = New System.Drawing.Point(310, 3290)
        Me.btnPerquisite.Text = "Perquisite"
        Me.btnPerquisite.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.cboNoOfEmployer)
        Me.pnlMain.Controls.Add(Me.chkAssetPerk)
        Me.chkAssetPerk.Name = "chkAssetPerk"
        Me.chkAssetPerk.Location = New System.Drawing.Point(610, 3290)
        Me.chkAssetPerk.Text = "Asset Perk"
        Me.chkAssetPerk.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.chkCompensation)
        Me.chkCompensation.Name = "chkCompensation"
        Me.chkCompensation.Location = New System.Drawing.Point(10, 3320)
        Me.chkCompensation.Text = "Compensation"
        Me.chkCompensation.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.chkGratuity)
        Me.chkGratuity.Name = "chkGratuity"
        Me.chkGratuity.Location = New System.Drawing.Point(310, 3320)
        Me.chkGratuity.Text = "Gratuity"
        Me.chkGratuity.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.chkLeaveSalEncash)
        Me.chkLeaveSalEncash.Name = "chkLeaveSalEncash"
        Me.chkLeaveSalEncash.Location = New System.Drawing.Point(610, 3320)
        Me.chkLeaveSalEncash.Text = "Leave Sal Encash"
        Me.chkLeaveSalEncash.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.chkProfitInLieuOfSalary)
        Me.chkProfitInLieuOfSalary.Name = "chkProfitInLieuOfSalary"
        Me.chkProfitInLieuOfSalary.Location = New System.Drawing.Point(10, 3350)
        Me.chkProfitInLieuOfSalary.Text = "Profit In Lieu Of Salary"
        Me.chkProfitInLieuOfSalary.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.chkSalFromForm16)
        Me.pnlMain.Controls.Add(Me.chkVRS)
        Me.chkVRS.Name = "chkVRS"
        Me.chkVRS.Location = New System.Drawing.Point(310, 3350)
        Me.chkVRS.Text = "VRS"
        Me.chkVRS.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.lblDeffered)
        Me.lblDeffered.Name = "lblDeffered"
        Me.lblDeffered.Location = New System.Drawing.Point(610, 3350)
        Me.lblDeffered.Text = "Deffered"
        Me.lblDeffered.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.lblEmployer)
        Me.pnlMain.Controls.Add(Me.lblLeaveDaysPerYear)
        Me.lblLeaveDaysPerYear.Name = "lblLeaveDaysPerYear"
        Me.lblLeaveDaysPerYear.Location = New System.Drawing.Point(10, 3380)
        Me.lblLeaveDaysPerYear.Text = "Leave Days Per Year"
        Me.lblLeaveDaysPerYear.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.lblNonGovt)
        Me.lblNonGovt.Name = "lblNonGovt"
        Me.lblNonGovt.Location = New System.Drawing.Point(310, 3380)
        Me.lblNonGovt.Text = "Non Govt"
        Me.lblNonGovt.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.picFillfrom24Q)
        Me.pnlMain.Controls.Add(Me.picForm16)
        Me.pnlMain.Controls.Add(Me.picMaster)
        Me.pnlMain.Controls.Add(Me.picNew)
        Me.pnlMain.Controls.Add(Me.picPreviousData)
        Me.pnlMain.Controls.Add(Me.rdoGratuityGA1972)
        Me.rdoGratuityGA1972.Name = "rdoGratuityGA1972"
        Me.rdoGratuityGA1972.Location = New System.Drawing.Point(610, 3380)
        Me.rdoGratuityGA1972.Text = "Gratuity GA1972"
        Me.rdoGratuityGA1972.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.rdoGratuityGovt)
        Me.rdoGratuityGovt.Name = "rdoGratuityGovt"
        Me.rdoGratuityGovt.Location = New System.Drawing.Point(10, 3410)
        Me.rdoGratuityGovt.Text = "Gratuity Govt"
        Me.rdoGratuityGovt.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.rdoGratuityOtherEmp)
        Me.rdoGratuityOtherEmp.Name = "rdoGratuityOtherEmp"
        Me.rdoGratuityOtherEmp.Location = New System.Drawing.Point(310, 3410)
        Me.rdoGratuityOtherEmp.Text = "Gratuity Other Emp"
        Me.rdoGratuityOtherEmp.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.rdoLeaveSalGovt)
        Me.rdoLeaveSalGovt.Name = "rdoLeaveSalGovt"
        Me.rdoLeaveSalGovt.Location = New System.Drawing.Point(610, 3410)
        Me.rdoLeaveSalGovt.Text = "Leave Sal Govt"
        Me.rdoLeaveSalGovt.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.rdoLeaveSalNonGovt)
        Me.rdoLeaveSalNonGovt.Name = "rdoLeaveSalNonGovt"
        Me.rdoLeaveSalNonGovt.Location = New System.Drawing.Point(10, 3440)
        Me.rdoLeaveSalNonGovt.Text = "Leave Sal Non Govt"
        Me.rdoLeaveSalNonGovt.Size = New System.Drawing.Size(280, 24)
        Me.pnlMain.Controls.Add(Me.sprAssetPerk)
        Me.sprAssetPerk.Name = "sprAssetPerk"
        Me.sprAssetPerk.Location = New System.Drawing.Point(310, 3440)
        Me.sprAssetPerk.Size = New System.Drawing.Size(880, 150)
        Me.pnlMain.Controls.Add(Me.sprCompensation)
        Me.sprCompensation.Name = "sprCompensation"
        Me.sprCompensation.Location = New System.Drawing.Point(10, 3600)
        Me.sprCompensation.Size = New System.Drawing.Size(880, 150)
        Me.pnlMain.Controls.Add(Me.txtGratuityRec)
        Me.txtGratuityRec.Name = "txtGratuityRec"
        Me.txtGratuityRec.Location = New System.Drawing.Point(10, 3760)
        Me.txtGratuityRec.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtLeaveAvailed)
        Me.txtLeaveAvailed.Name = "txtLeaveAvailed"
        Me.txtLeaveAvailed.Location = New System.Drawing.Point(310, 3760)
        Me.txtLeaveAvailed.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtLeaveDaysPerYear)
        Me.txtLeaveDaysPerYear.Name = "txtLeaveDaysPerYear"
        Me.txtLeaveDaysPerYear.Location = New System.Drawing.Point(610, 3760)
        Me.txtLeaveDaysPerYear.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtPeriodServiceM)
        Me.txtPeriodServiceM.Name = "txtPeriodServiceM"
        Me.txtPeriodServiceM.Location = New System.Drawing.Point(10, 3790)
        Me.txtPeriodServiceM.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtPeriodServiceY)
        Me.txtPeriodServiceY.Name = "txtPeriodServiceY"
        Me.txtPeriodServiceY.Location = New System.Drawing.Point(310, 3790)
        Me.txtPeriodServiceY.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtProfitInLieuOfSalary)
        Me.txtProfitInLieuOfSalary.Name = "txtProfitInLieuOfSalary"
        Me.txtProfitInLieuOfSalary.Location = New System.Drawing.Point(610, 3790)
        Me.txtProfitInLieuOfSalary.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtProfitInLieuOfSalaryAmt)
        Me.txtProfitInLieuOfSalaryAmt.Name = "txtProfitInLieuOfSalaryAmt"
        Me.txtProfitInLieuOfSalaryAmt.Location = New System.Drawing.Point(10, 3820)
        Me.txtProfitInLieuOfSalaryAmt.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtRetireLeaveSal)
        Me.txtRetireLeaveSal.Name = "txtRetireLeaveSal"
        Me.txtRetireLeaveSal.Location = New System.Drawing.Point(310, 3820)
        Me.txtRetireLeaveSal.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtSalDrawnBefore)
        Me.txtSalDrawnBefore.Name = "txtSalDrawnBefore"
        Me.txtSalDrawnBefore.Location = New System.Drawing.Point(610, 3820)
        Me.txtSalDrawnBefore.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtSalFor10MBefRet1)
        Me.txtSalFor10MBefRet1.Name = "txtSalFor10MBefRet1"
        Me.txtSalFor10MBefRet1.Location = New System.Drawing.Point(10, 3850)
        Me.txtSalFor10MBefRet1.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtServiceRend)
        Me.txtServiceRend.Name = "txtServiceRend"
        Me.txtServiceRend.Location = New System.Drawing.Point(310, 3850)
        Me.txtServiceRend.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtSuperEmployeeContribution)
        Me.txtSuperEmployeeContribution.Name = "txtSuperEmployeeContribution"
        Me.txtSuperEmployeeContribution.Location = New System.Drawing.Point(610, 3850)
        Me.txtSuperEmployeeContribution.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtSuperEmployerContribution)
        Me.txtSuperEmployerContribution.Name = "txtSuperEmployerContribution"
        Me.txtSuperEmployerContribution.Location = New System.Drawing.Point(10, 3880)
        Me.txtSuperEmployerContribution.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtVRSAge)
        Me.txtVRSAge.Name = "txtVRSAge"
        Me.txtVRSAge.Location = New System.Drawing.Point(310, 3880)
        Me.txtVRSAge.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtVRSAmt)
        Me.txtVRSAmt.Name = "txtVRSAmt"
        Me.txtVRSAmt.Location = New System.Drawing.Point(610, 3880)
        Me.txtVRSAmt.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtVRSBalMonOfSrv)
        Me.txtVRSBalMonOfSrv.Name = "txtVRSBalMonOfSrv"
        Me.txtVRSBalMonOfSrv.Location = New System.Drawing.Point(10, 3910)
        Me.txtVRSBalMonOfSrv.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtVRSCompletedYrsOfSrv)
        Me.txtVRSCompletedYrsOfSrv.Name = "txtVRSCompletedYrsOfSrv"
        Me.txtVRSCompletedYrsOfSrv.Location = New System.Drawing.Point(310, 3910)
        Me.txtVRSCompletedYrsOfSrv.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtVRSLastSalary)
        Me.txtVRSLastSalary.Name = "txtVRSLastSalary"
        Me.txtVRSLastSalary.Location = New System.Drawing.Point(610, 3910)
        Me.txtVRSLastSalary.Size = New System.Drawing.Size(150, 22)
        Me.pnlMain.Controls.Add(Me.txtexgrecia)
        Me.txtexgrecia.Name = "txtexgrecia"
        Me.txtexgrecia.Location = New System.Drawing.Point(10, 3940)
        Me.txtexgrecia.Size = New System.Drawing.Size(150, 22)
        Me.sprAssetPerk.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAssetPerk_Sheet1})
        Me.sprCompensation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCompensation_Sheet1})
    End Sub
End Class
