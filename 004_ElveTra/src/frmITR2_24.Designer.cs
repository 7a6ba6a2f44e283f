namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        private System.ComponentModel.IContainer components;
        internal virtual System.Windows.Forms.Panel Panel3 { get; set; }

        internal virtual System.Windows.Forms.TabControl TabControl1 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage2 { get; set; }

        internal virtual System.Windows.Forms.Button btnPrev { get; set; }
        internal virtual System.Windows.Forms.Button btnNext { get; set; }
        internal virtual System.Windows.Forms.Panel Panel1 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage3 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage4 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage5 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage6 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage7 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage8 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage9 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage10 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage11 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage12 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage13 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage14 { get; set; }

        internal virtual System.Windows.Forms.ToolTip ToolTip1 { get; set; }

        internal virtual System.Windows.Forms.Label Label50 { get; set; }
        internal virtual System.Windows.Forms.Label Label49 { get; set; }
        internal virtual System.Windows.Forms.Label Label48 { get; set; }
        internal virtual System.Windows.Forms.Label Label47 { get; set; }
        internal virtual System.Windows.Forms.Label Label46 { get; set; }
        internal virtual System.Windows.Forms.Label Label45 { get; set; }
        internal virtual System.Windows.Forms.Label Label44 { get; set; }
        internal virtual System.Windows.Forms.Label Label43 { get; set; }
        internal virtual System.Windows.Forms.Label Label42 { get; set; }
        internal virtual System.Windows.Forms.Label Label41 { get; set; }
        internal virtual System.Windows.Forms.Label Label40 { get; set; }
        internal virtual System.Windows.Forms.Label Label39 { get; set; }
        internal virtual System.Windows.Forms.Label Label38 { get; set; }
        internal virtual System.Windows.Forms.Label Label37 { get; set; }
        internal virtual System.Windows.Forms.Label Label36 { get; set; }
        internal virtual System.Windows.Forms.Label Label35 { get; set; }
        internal virtual System.Windows.Forms.Label Label60 { get; set; }
        internal virtual System.Windows.Forms.Label Label59 { get; set; }
        internal virtual System.Windows.Forms.Label Label58 { get; set; }
        internal virtual System.Windows.Forms.Label Label57 { get; set; }
        internal virtual System.Windows.Forms.Label Label56 { get; set; }
        internal virtual System.Windows.Forms.Label Label55 { get; set; }
        internal virtual System.Windows.Forms.Label Label54 { get; set; }
        internal virtual System.Windows.Forms.Label Label52 { get; set; }
        internal virtual System.Windows.Forms.Label Label51 { get; set; }
        internal virtual System.Windows.Forms.Label Label61 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtCGIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtLTCG { get; set; }

        internal virtual System.Windows.Forms.TextBox txtLTCG20Per { get; set; }

        internal virtual System.Windows.Forms.TextBox txtLTCG10Per { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalSTCG { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSTCG30Per { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSTCG15Per { get; set; }

        internal virtual System.Windows.Forms.TextBox txtHPIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSalIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtBalanceTotalIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtDeductionChapVIA { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSplIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtBfLossesSetOff { get; set; }

        internal virtual System.Windows.Forms.TextBox txtBalanceAftSetOff { get; set; }

        internal virtual System.Windows.Forms.TextBox txtLossesOfCurrentYear { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalOtherSourceIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtRaceHorseIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtIncSplRate { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOtherIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAggregateIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAgriIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSchSITotalIncome { get; set; }

        internal virtual System.Windows.Forms.Label Label95 { get; set; }
        internal virtual System.Windows.Forms.Label Label94 { get; set; }
        internal virtual System.Windows.Forms.Label Label93 { get; set; }
        internal virtual System.Windows.Forms.Label Label92 { get; set; }
        internal virtual System.Windows.Forms.Label Label91 { get; set; }
        internal virtual System.Windows.Forms.Label Label90 { get; set; }
        internal virtual System.Windows.Forms.Label Label89 { get; set; }
        internal virtual System.Windows.Forms.Label Label88 { get; set; }
        internal virtual System.Windows.Forms.Label Label87 { get; set; }
        internal virtual System.Windows.Forms.Label Label86 { get; set; }
        internal virtual System.Windows.Forms.Label Label84 { get; set; }
        internal virtual System.Windows.Forms.Label Label83 { get; set; }
        internal virtual System.Windows.Forms.Label Label82 { get; set; }
        internal virtual System.Windows.Forms.Label Label81 { get; set; }
        internal virtual System.Windows.Forms.Label Label80 { get; set; }
        internal virtual System.Windows.Forms.Label Label107 { get; set; }
        internal virtual System.Windows.Forms.Label Label106 { get; set; }
        internal virtual System.Windows.Forms.Label Label105 { get; set; }
        internal virtual System.Windows.Forms.Label Label104 { get; set; }
        internal virtual System.Windows.Forms.Label Label103 { get; set; }
        internal virtual System.Windows.Forms.Label Label101 { get; set; }
        internal virtual System.Windows.Forms.Label Label100 { get; set; }
        internal virtual System.Windows.Forms.Label Label99 { get; set; }
        internal virtual System.Windows.Forms.Label Label98 { get; set; }
        internal virtual System.Windows.Forms.Label Label97 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtInt234C { get; set; }

        internal virtual System.Windows.Forms.TextBox txtInt234B { get; set; }

        internal virtual System.Windows.Forms.TextBox txtInt234A { get; set; }

        internal virtual System.Windows.Forms.TextBox txtRelief91 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtRelief90 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtRelief89 { get; set; }

        internal virtual System.Windows.Forms.Label Label110 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtGrossTaxLiability { get; set; }

        internal virtual System.Windows.Forms.TextBox txtEduCess { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTaxPayableOnTotalIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtRebate { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSplRateTax { get; set; }

        internal virtual System.Windows.Forms.TextBox txtNormalRateTax { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTDSPaid { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAdvTaxPaid { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAggregateLiability { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalInterest { get; set; }

        internal virtual System.Windows.Forms.TextBox txtNetTaxLiability { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalRelief { get; set; }

        internal virtual System.Windows.Forms.TextBox txtRefund { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTaxPayable { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalTaxesPaid { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSATaxPaid { get; set; }

        internal virtual System.Windows.Forms.TextBox txtVerificationPAN { get; set; }

        internal virtual System.Windows.Forms.TextBox txtFatherName { get; set; }

        internal virtual System.Windows.Forms.TextBox txtFullName { get; set; }

        internal virtual System.Windows.Forms.Label Label129 { get; set; }
        internal virtual System.Windows.Forms.Label Label123 { get; set; }
        internal virtual System.Windows.Forms.Label Label122 { get; set; }
        internal virtual System.Windows.Forms.Label Label135 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTRPName { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTRPIDNo { get; set; }

        internal virtual System.Windows.Forms.Label Label134 { get; set; }
        internal virtual System.Windows.Forms.Label Label133 { get; set; }
        internal virtual System.Windows.Forms.MaskedTextBox mskFormDate { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTRPAmount { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSalary { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSalary_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSalaryIncome { get; set; }

        internal virtual System.Windows.Forms.Label Label136 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtHousePropIncome { get; set; }

        internal virtual System.Windows.Forms.Label Label137 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalInterestPayable { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotal30Perct { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalBalance { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalHousePropIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalHPIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalBPlusC { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTaxesPaidToLA { get; set; }

        internal virtual System.Windows.Forms.TextBox txtRentUnrealised { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalAnnualLetableValue { get; set; }

        internal virtual System.Windows.Forms.Button cmdDetailsOfCoOwner { get; set; }

        internal virtual System.Windows.Forms.Label Label144 { get; set; }
        internal virtual System.Windows.Forms.Label Label152 { get; set; }
        internal virtual System.Windows.Forms.Label Label151 { get; set; }
        internal virtual System.Windows.Forms.Label Label150 { get; set; }
        internal virtual System.Windows.Forms.Label Label148 { get; set; }
        internal virtual System.Windows.Forms.Label Label147 { get; set; }
        internal virtual System.Windows.Forms.Label Label146 { get; set; }
        internal virtual System.Windows.Forms.Label Label145 { get; set; }
        internal virtual System.Windows.Forms.Label Label154 { get; set; }
        internal virtual System.Windows.Forms.Label Label153 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprOSOther { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label161 { get; set; }
        internal virtual System.Windows.Forms.Label Label160 { get; set; }
        internal virtual System.Windows.Forms.Label Label159 { get; set; }
        internal virtual System.Windows.Forms.Label Label158 { get; set; }
        internal virtual System.Windows.Forms.Label Label157 { get; set; }
        internal virtual System.Windows.Forms.Label Label156 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtOtherSourceIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtBalanceRaceHorseIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtDeductionSec57RaceHorse { get; set; }

        internal virtual System.Windows.Forms.TextBox txtReceiptRaceHorse { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOtherIncomeOthSource { get; set; }

        internal virtual System.Windows.Forms.TextBox txtIncomeFrmOthSrc { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalSec57 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtDepreciationSec57 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtExpensesSec57 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtRentalIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtInterestIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtDividendOthThan22e { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOtherGrossIncome { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSetoffBfLosses { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprBfCfLosses { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GB { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GA { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label185 { get; set; }
        internal virtual System.Windows.Forms.Label Label184 { get; set; }
        internal virtual System.Windows.Forms.Label Label183 { get; set; }
        internal virtual System.Windows.Forms.Label Label182 { get; set; }
        internal virtual System.Windows.Forms.Label Label181 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread spr80GD { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GC { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalDonations { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAmtDonationD { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAmtDonationC { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAmtDonationB { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAmtDonationA { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprMinorIncome { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprMinorIncome_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label194 { get; set; }
        internal virtual System.Windows.Forms.Label Label193 { get; set; }
        internal virtual System.Windows.Forms.Label Label186 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtOtherExemptIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtGrossAgri { get; set; }

        internal virtual System.Windows.Forms.TextBox txtInterestExmptIncome { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprTDS16_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalTDS16 { get; set; }

        internal virtual System.Windows.Forms.Label Label195 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTDS16A { get; set; }

        internal virtual System.Windows.Forms.Label Label196 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationA { get; set; }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationD { get; set; }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationC { get; set; }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationB { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtISchEITotal { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSchdSITotal { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdFSI { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchdT { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboSch5A { get; set; }

        internal virtual System.Windows.Forms.Label Label220 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2Sch5A { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2Sch5A_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.GroupBox grbCoOwnProperty { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalElgDonation { get; set; }

        internal virtual System.Windows.Forms.TextBox txtIncChargableSal { get; set; }

        internal virtual System.Windows.Forms.Label Label221 { get; set; }
        internal virtual System.Windows.Forms.Label Label219 { get; set; }
        internal virtual System.Windows.Forms.Label Label218 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTaxReliefAY { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSTCGAppRate { get; set; }

        internal virtual System.Windows.Forms.Label Label222 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTaxPybleOnRebate { get; set; }

        internal virtual System.Windows.Forms.TextBox txtRebate87A { get; set; }

        internal virtual System.Windows.Forms.Label Label226 { get; set; }
        internal virtual System.Windows.Forms.Label Label225 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSurcharge { get; set; }

        internal virtual System.Windows.Forms.Label Label227 { get; set; }
        internal virtual System.Windows.Forms.Label Label232 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtIncChrgAtSpecialRate { get; set; }

        internal virtual System.Windows.Forms.TextBox txtWinningFromLotteries { get; set; }

        internal virtual System.Windows.Forms.Label Label233 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage15 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage16 { get; set; }

        internal virtual System.Windows.Forms.Label lblFillFrom { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage1 { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboCountry { get; set; }

        internal virtual System.Windows.Forms.TextBox txtEmail2 { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboCivilCode { get; set; }

        internal virtual System.Windows.Forms.Label Label33 { get; set; }
        internal virtual System.Windows.Forms.Label Label192 { get; set; }
        internal virtual System.Windows.Forms.TextBox mskReprPAN { get; set; }

        internal virtual System.Windows.Forms.TextBox txtReprAddress { get; set; }

        internal virtual System.Windows.Forms.Label Label191 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtReprName { get; set; }

        internal virtual System.Windows.Forms.Label Label32 { get; set; }
        internal virtual System.Windows.Forms.Label Label190 { get; set; }
        internal virtual System.Windows.Forms.Label Label31 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboReturnCode { get; set; }

        internal virtual System.Windows.Forms.Label Label30 { get; set; }
        internal virtual System.Windows.Forms.Label Label29 { get; set; }
        internal virtual System.Windows.Forms.Label Label166 { get; set; }
        internal virtual System.Windows.Forms.Label Label28 { get; set; }
        internal virtual System.Windows.Forms.Label Label1 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtFirstName { get; set; }

        internal virtual System.Windows.Forms.Label Label4 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtMobileNo2 { get; set; }

        internal virtual System.Windows.Forms.Label Label5 { get; set; }
        internal virtual System.Windows.Forms.MaskedTextBox mskDOB { get; set; }

        internal virtual System.Windows.Forms.TextBox txtMiddleName { get; set; }

        internal virtual System.Windows.Forms.TextBox txtLastName { get; set; }

        internal virtual System.Windows.Forms.Label Label7 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboStatus { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboResStatus { get; set; }

        internal virtual System.Windows.Forms.Label Label8 { get; set; }
        internal virtual System.Windows.Forms.Label Label27 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtPAN { get; set; }

        internal virtual System.Windows.Forms.MaskedTextBox mskRetDate { get; set; }

        internal virtual System.Windows.Forms.Label Label9 { get; set; }
        internal virtual System.Windows.Forms.Label Label26 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtAddress1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtReceiptNo { get; set; }

        internal virtual System.Windows.Forms.Label Label10 { get; set; }
        internal virtual System.Windows.Forms.Label Label25 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtAddress2 { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboReturnType { get; set; }

        internal virtual System.Windows.Forms.Label Label11 { get; set; }
        internal virtual System.Windows.Forms.Label Label24 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtAddress3 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAddress4 { get; set; }

        internal virtual System.Windows.Forms.Label Label12 { get; set; }
        internal virtual System.Windows.Forms.Label Label22 { get; set; }
        internal virtual System.Windows.Forms.Label Label13 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboState { get; set; }

        internal virtual System.Windows.Forms.TextBox txtCity { get; set; }

        internal virtual System.Windows.Forms.Label Label14 { get; set; }
        internal virtual System.Windows.Forms.Label Label15 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtPIN { get; set; }

        internal virtual System.Windows.Forms.Label Label17 { get; set; }
        internal virtual System.Windows.Forms.Label Label18 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtEmail1 { get; set; }

        internal virtual System.Windows.Forms.Label Label20 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSTDCode { get; set; }

        internal virtual System.Windows.Forms.TextBox txtMobileNo1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtPhoneNo { get; set; }

        internal virtual System.Windows.Forms.Label Label19 { get; set; }
        internal virtual System.Windows.Forms.Label Label34 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotal { get; set; }

        internal virtual System.Windows.Forms.TextBox txtLossesOfCrYear { get; set; }

        internal virtual System.Windows.Forms.Label Label53 { get; set; }
        internal virtual System.Windows.Forms.Label Label21 { get; set; }
        internal virtual System.Windows.Forms.Label Label62 { get; set; }
        internal virtual System.Windows.Forms.Label Label63 { get; set; }
        internal virtual System.Windows.Forms.Label Label65 { get; set; }
        internal virtual System.Windows.Forms.Label Label66 { get; set; }
        internal virtual System.Windows.Forms.Label Label67 { get; set; }
        internal virtual System.Windows.Forms.Label Label68 { get; set; }
        internal virtual System.Windows.Forms.Label Label69 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage17 { get; set; }

        internal virtual System.Windows.Forms.Label Label70 { get; set; }
        internal virtual System.Windows.Forms.Label Label71 { get; set; }
        internal virtual System.Windows.Forms.Label Label72 { get; set; }
        internal virtual System.Windows.Forms.Label Label73 { get; set; }
        internal virtual System.Windows.Forms.Label Label75 { get; set; }
        internal virtual System.Windows.Forms.Label Label74 { get; set; }
        internal virtual System.Windows.Forms.Label Label76 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage18 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage19 { get; set; }

        internal virtual System.Windows.Forms.Label Label3 { get; set; }
        internal virtual System.Windows.Forms.Label Label77 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalDeductClaim { get; set; }

        internal virtual System.Windows.Forms.Label Label78 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalCG { get; set; }

        internal virtual System.Windows.Forms.Label Label96 { get; set; }
        internal virtual System.Windows.Forms.Label Label79 { get; set; }
        internal virtual System.Windows.Forms.Label Label108 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalAdvanceTax { get; set; }

        internal virtual System.Windows.Forms.Label Label109 { get; set; }
        internal virtual System.Windows.Forms.Label Label113 { get; set; }
        internal virtual System.Windows.Forms.Label Label114 { get; set; }
        internal virtual System.Windows.Forms.Label Label115 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboTR { get; set; }

        internal virtual System.Windows.Forms.Label Label121 { get; set; }
        internal virtual System.Windows.Forms.Label Label120 { get; set; }
        internal virtual System.Windows.Forms.Label Label119 { get; set; }
        internal virtual System.Windows.Forms.Label Label118 { get; set; }
        internal virtual System.Windows.Forms.Label Label117 { get; set; }
        internal virtual System.Windows.Forms.Label Label116 { get; set; }
        internal virtual System.Windows.Forms.Label Label124 { get; set; }
        internal virtual System.Windows.Forms.Label Label125 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalLTCG { get; set; }

        internal virtual System.Windows.Forms.Label Label126 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG { get; set; }

        internal virtual System.Windows.Forms.Label Label127 { get; set; }
        internal virtual System.Windows.Forms.Label Label128 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTCSPaid { get; set; }

        internal virtual System.Windows.Forms.Label Label162 { get; set; }
        internal virtual System.Windows.Forms.TextBox txTownedPropertyValue { get; set; }

        internal virtual System.Windows.Forms.Label Label171 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalTCS { get; set; }

        internal virtual System.Windows.Forms.Label Label172 { get; set; }
        internal virtual System.Windows.Forms.Label Label173 { get; set; }
        internal virtual System.Windows.Forms.Label Label176 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSITAXTotal { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label199 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSellerTDS { get; set; }

        internal virtual System.Windows.Forms.Label Label197 { get; set; }
        internal virtual System.Windows.Forms.PictureBox picValidateJson { get; set; }

        internal virtual System.Windows.Forms.PictureBox PicPrint { get; set; }

        internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation { get; set; }

        internal virtual System.Windows.Forms.PictureBox PicValidateData { get; set; }

        internal virtual System.Windows.Forms.PictureBox PicUploadReturn { get; set; }

        internal virtual System.Windows.Forms.PictureBox PicImportJson { get; set; }

        internal virtual System.Windows.Forms.PictureBox PicGenerateJson { get; set; }

        internal virtual System.Windows.Forms.PictureBox PicPreview { get; set; }

        internal virtual System.Windows.Forms.PictureBox PicSave { get; set; }

        internal virtual System.Windows.Forms.TextBox txtIntermediaryCity { get; set; }

        internal virtual System.Windows.Forms.TextBox txtIntemediaryName { get; set; }

        internal virtual System.Windows.Forms.CheckBox chkERI { get; set; }

        internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate { get; set; }

        internal virtual System.Windows.Forms.Label Label204 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAadharNo { get; set; }

        internal virtual System.Windows.Forms.Label Label206 { get; set; }
        internal virtual System.Windows.Forms.Label Label207 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprOS2 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label209 { get; set; }
        internal virtual System.Windows.Forms.Label Label234 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtDTAA { get; set; }

        internal virtual System.Windows.Forms.TextBox txtNetAgriIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtUnabsorbedAgriIncome { get; set; }

        internal virtual System.Windows.Forms.Label Label210 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtExpenditureIncome { get; set; }

        internal virtual System.Windows.Forms.Label Label211 { get; set; }
        internal virtual System.Windows.Forms.Label Label212 { get; set; }
        internal virtual System.Windows.Forms.Label Label189 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCG { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Panel pnlSTCG1 { get; set; }
        internal virtual System.Windows.Forms.Button btnSTCG1 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSTCG1_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Panel pnlSTCG2 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG2 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSTCG2_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Button btnSTCG2 { get; set; }
        internal virtual System.Windows.Forms.Panel pnlLTCG7 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct7 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprDeduct7_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Button btnLTCG7 { get; set; }
        internal virtual System.Windows.Forms.Panel pnlLTCG8 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct8 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprDeduct8_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Button btnLTCG8 { get; set; }
        internal virtual System.Windows.Forms.Button btnTenantDetails { get; set; }
        internal virtual System.Windows.Forms.GroupBox grbTenant { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label174 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalDeductionAllowable { get; set; }

        internal virtual System.Windows.Forms.Label Label200 { get; set; }
        internal virtual System.Windows.Forms.Label Label198 { get; set; }
        internal virtual System.Windows.Forms.ContextMenuStrip mnuOption { get; set; }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow { get; set; }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow { get; set; }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview { get; set; }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint { get; set; }

        internal virtual System.Windows.Forms.PictureBox PicDSC { get; set; }

        internal virtual System.Windows.Forms.Label Label112 { get; set; }
        internal virtual System.Windows.Forms.Label Label141 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSchPTIIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSchPTITDS { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprPTI { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprPTI_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label179 { get; set; }
        internal virtual System.Windows.Forms.Label Label287 { get; set; }
        internal virtual System.Windows.Forms.Label Label286 { get; set; }
        internal virtual System.Windows.Forms.Label Label85 { get; set; }
        internal virtual System.Windows.Forms.Label Label289 { get; set; }
        internal virtual System.Windows.Forms.Label Label285 { get; set; }
        internal virtual System.Windows.Forms.Label Label282 { get; set; }
        internal virtual System.Windows.Forms.Label Label281 { get; set; }
        internal virtual System.Windows.Forms.Label Label280 { get; set; }
        internal virtual System.Windows.Forms.Label Label279 { get; set; }
        internal virtual System.Windows.Forms.Label Label284 { get; set; }
        internal virtual System.Windows.Forms.Label Label132 { get; set; }
        internal virtual System.Windows.Forms.Label lblDITLogin { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotSurcharge { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSurcharge25per { get; set; }

        internal virtual System.Windows.Forms.Label Label202 { get; set; }
        internal virtual System.Windows.Forms.Label Label213 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtIncomePat { get; set; }

        internal virtual System.Windows.Forms.Label Label214 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtDividendIncome { get; set; }

        internal virtual System.Windows.Forms.Label Label215 { get; set; }
        internal virtual System.Windows.Forms.Label Label216 { get; set; }
        internal virtual System.Windows.Forms.Label Label217 { get; set; }
        internal virtual System.Windows.Forms.Label Label223 { get; set; }
        internal virtual System.Windows.Forms.Label Label224 { get; set; }
        internal virtual System.Windows.Forms.Label Label228 { get; set; }
        internal virtual System.Windows.Forms.Label Label229 { get; set; }
        internal virtual System.Windows.Forms.Label Label230 { get; set; }
        internal virtual System.Windows.Forms.Label Label237 { get; set; }
        internal virtual System.Windows.Forms.Label Label238 { get; set; }
        internal virtual System.Windows.Forms.Label Label239 { get; set; }
        internal virtual System.Windows.Forms.Label Label240 { get; set; }
        internal virtual System.Windows.Forms.Label Label241 { get; set; }
        internal virtual System.Windows.Forms.Label Label242 { get; set; }
        internal virtual System.Windows.Forms.Label Label243 { get; set; }
        internal virtual System.Windows.Forms.Label Label244 { get; set; }
        internal virtual System.Windows.Forms.Label Label245 { get; set; }
        internal virtual System.Windows.Forms.TextBox TextBox12 { get; set; }

        internal virtual System.Windows.Forms.TextBox TextBox13 { get; set; }

        internal virtual System.Windows.Forms.TextBox TextBox14 { get; set; }

        internal virtual System.Windows.Forms.Label Label246 { get; set; }
        internal virtual System.Windows.Forms.Label Label247 { get; set; }
        internal virtual System.Windows.Forms.Label Label248 { get; set; }
        internal virtual System.Windows.Forms.Label Label249 { get; set; }
        internal virtual System.Windows.Forms.Label Label250 { get; set; }
        internal virtual System.Windows.Forms.Label Label251 { get; set; }
        internal virtual System.Windows.Forms.Label Label252 { get; set; }
        internal virtual System.Windows.Forms.Label Label253 { get; set; }
        internal virtual System.Windows.Forms.Label Label254 { get; set; }
        internal virtual System.Windows.Forms.Label Label255 { get; set; }
        internal virtual System.Windows.Forms.Label Label256 { get; set; }
        internal virtual System.Windows.Forms.Label Label257 { get; set; }
        internal virtual System.Windows.Forms.Label Label258 { get; set; }
        internal virtual System.Windows.Forms.Label Label259 { get; set; }
        internal virtual System.Windows.Forms.Label Label260 { get; set; }
        internal virtual System.Windows.Forms.Label Label261 { get; set; }
        internal virtual System.Windows.Forms.Label Label262 { get; set; }
        internal virtual System.Windows.Forms.Label Label263 { get; set; }
        internal virtual System.Windows.Forms.Label Label264 { get; set; }
        internal virtual System.Windows.Forms.Label Label265 { get; set; }
        internal virtual System.Windows.Forms.Label Label266 { get; set; }
        internal virtual System.Windows.Forms.Label Label267 { get; set; }
        internal virtual System.Windows.Forms.Label Label268 { get; set; }
        internal virtual System.Windows.Forms.Label Label269 { get; set; }
        internal virtual System.Windows.Forms.Label Label270 { get; set; }
        internal virtual System.Windows.Forms.Label Label271 { get; set; }
        internal virtual System.Windows.Forms.Label Label272 { get; set; }
        internal virtual System.Windows.Forms.Label Label273 { get; set; }
        internal virtual System.Windows.Forms.Label Label274 { get; set; }
        internal virtual System.Windows.Forms.Label Label275 { get; set; }
        internal virtual System.Windows.Forms.Label Label276 { get; set; }
        internal virtual System.Windows.Forms.Label Label277 { get; set; }
        internal virtual System.Windows.Forms.Label Label278 { get; set; }
        internal virtual System.Windows.Forms.Label Label283 { get; set; }
        internal virtual System.Windows.Forms.Label Label288 { get; set; }
        internal virtual System.Windows.Forms.Label Label290 { get; set; }
        internal virtual System.Windows.Forms.Label Label291 { get; set; }
        internal virtual System.Windows.Forms.Label Label292 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtScheduleAL { get; set; }

        internal virtual System.Windows.Forms.Label Label296 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprImmovableAsset { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprImmovableAsset_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchAL17 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSchAL17_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label300 { get; set; }
        internal virtual System.Windows.Forms.Label Label301 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtInt234F { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label299 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtZipCode { get; set; }

        internal virtual System.Windows.Forms.Label Label302 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtAadharId { get; set; }

        internal virtual System.Windows.Forms.Label Label303 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboBenefitUs115HFlg { get; set; }

        internal virtual System.Windows.Forms.Label Label304 { get; set; }
        internal virtual System.Windows.Forms.Label Label142 { get; set; }
        internal virtual System.Windows.Forms.Label Label164 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtOSDed59 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOSDed58 { get; set; }

        internal virtual System.Windows.Forms.Label Label165 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtOSDed59RaceHor { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOSDed58RaceHor { get; set; }

        internal virtual System.Windows.Forms.Label Label167 { get; set; }
        internal virtual System.Windows.Forms.Label Label168 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtMobileNoCountryCode1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtMobileNoCountryCode2 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSTCGSpecialRateDTAA { get; set; }

        internal virtual System.Windows.Forms.Label Label169 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateDTAA { get; set; }

        internal virtual System.Windows.Forms.Label Label170 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprOtherAllowanceDetails { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprOtherAllowanceDetails_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalOtherAllowance { get; set; }

        internal virtual System.Windows.Forms.Label Label201 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSTCGSpecialRateIndiaDTAA { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA { get; set; }

        internal virtual System.Windows.Forms.Label Label205 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalSTCGDTAA { get; set; }

        internal virtual System.Windows.Forms.Label Label305 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateIndiaDTAA { get; set; }

        internal virtual System.Windows.Forms.Label Label308 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtLTCGNotChargeableTaxDTAA { get; set; }

        internal virtual System.Windows.Forms.Label Label307 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label309 { get; set; }
        internal virtual System.Windows.Forms.Label Label143 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54 { get; set; }

        internal virtual System.Windows.Forms.Label Label311 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54B { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54B_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54B { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label313 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54EC { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54F { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54F_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label317 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54F { get; set; }

        internal virtual System.Windows.Forms.Label Label321 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction115F { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction115F_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label323 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction115F { get; set; }

        internal virtual System.Windows.Forms.Label Label327 { get; set; }
        internal virtual System.Windows.Forms.Label Label326 { get; set; }
        internal virtual System.Windows.Forms.Label Label325 { get; set; }
        internal virtual System.Windows.Forms.Label Label324 { get; set; }
        internal virtual System.Windows.Forms.Label Label331 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80CCD1BAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80CCD1BAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label330 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80CCD1EmployeeAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80CCD1EmployeeAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label329 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80CCCAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80CCCAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label328 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80CAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80CAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label333 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80CCD2EmployerAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80CCD2EmployerAmt { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80DAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80DAmt { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80DDAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80DDAmt { get; set; }

        internal virtual System.Windows.Forms.ComboBox cbo80DDType { get; set; }

        internal virtual System.Windows.Forms.Label Label337 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80EAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80EAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label339 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80DDBAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80DDBAmt { get; set; }

        internal virtual System.Windows.Forms.ComboBox cbo80DDBType { get; set; }

        internal virtual System.Windows.Forms.Label Label338 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80EEAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80EEAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label340 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80GGAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label342 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80GAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label341 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80GGCAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGCAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label344 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80GGAAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGAAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label343 { get; set; }
        internal virtual System.Windows.Forms.Label Label347 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80QQBAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80QQBAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label346 { get; set; }
        internal virtual System.Windows.Forms.Label Label345 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80RRBAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80RRBAmt { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80UAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80UAmt { get; set; }

        internal virtual System.Windows.Forms.ComboBox cbo80UType { get; set; }

        internal virtual System.Windows.Forms.Label Label349 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80TTAAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80TTAAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label348 { get; set; }
        internal virtual System.Windows.Forms.Label Label180 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprOtherExemptDetails { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboCapacity { get; set; }

        internal virtual System.Windows.Forms.Label Label350 { get; set; }
        internal virtual System.Windows.Forms.Label Label297 { get; set; }
        internal virtual System.Windows.Forms.Label Label177 { get; set; }
        internal virtual System.Windows.Forms.Label Label138 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtOSotherinterest { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOSTaxRefund { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOSTermDeposit { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOSbnksaving { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSIincTot { get; set; }

        internal virtual System.Windows.Forms.Button btnSaveToComputation { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboSubResident { get; set; }

        internal virtual System.Windows.Forms.Label Label351 { get; set; }
        internal virtual System.Windows.Forms.Label Label352 { get; set; }
        internal virtual System.Windows.Forms.Label Label354 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtNonResTIN { get; set; }

        internal virtual System.Windows.Forms.Label Label353 { get; set; }
        internal virtual System.Windows.Forms.GroupBox grbnonResident { get; set; }
        internal virtual System.Windows.Forms.TextBox txtNonResPeriod { get; set; }

        internal virtual System.Windows.Forms.Label Label355 { get; set; }
        internal virtual System.Windows.Forms.Label Label356 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtNonResTIN2 { get; set; }

        internal virtual System.Windows.Forms.Label Label357 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprDirector { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprDirector_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label358 { get; set; }
        internal virtual System.Windows.Forms.Label Label359 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label360 { get; set; }
        internal virtual System.Windows.Forms.Label Label361 { get; set; }
        internal virtual System.Windows.Forms.Label Label368 { get; set; }
        internal virtual System.Windows.Forms.Label Label367 { get; set; }
        internal virtual System.Windows.Forms.Label Label365 { get; set; }
        internal virtual System.Windows.Forms.Label Label364 { get; set; }
        internal virtual System.Windows.Forms.Label Label363 { get; set; }
        internal virtual System.Windows.Forms.Label Label362 { get; set; }
        internal virtual System.Windows.Forms.Label Label373 { get; set; }
        internal virtual System.Windows.Forms.Label Label372 { get; set; }
        internal virtual System.Windows.Forms.Label Label371 { get; set; }
        internal virtual System.Windows.Forms.Label Label370 { get; set; }
        internal virtual System.Windows.Forms.Label Label369 { get; set; }
        internal virtual System.Windows.Forms.Label Label366 { get; set; }
        internal virtual System.Windows.Forms.Label Label374 { get; set; }
        internal virtual System.Windows.Forms.Label Label375 { get; set; }
        internal virtual System.Windows.Forms.Label Label377 { get; set; }
        internal virtual System.Windows.Forms.Label Label376 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtOSPFTax { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOSPFIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOSPFAY { get; set; }

        internal virtual System.Windows.Forms.Label Label378 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprOSSI { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label163 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x { get; set; }

        internal virtual System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x { get; set; }

        internal virtual System.Windows.Forms.TextBox txtimmovpropinadeqcons562x { get; set; }

        internal virtual System.Windows.Forms.TextBox txtimmovpropwithoutcons562x { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTot562x { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOS68 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOS69 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOS69A { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOS69B { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOS69C { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOSTot115BBE { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOSTotSI { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOS69D { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOS_SI_PassIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOSOthers { get; set; }

        internal virtual System.Windows.Forms.Label Label149 { get; set; }
        internal virtual System.Windows.Forms.Label Label175 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80TTBAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80TTBAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label235 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOthDonationD { get; set; }

        internal virtual System.Windows.Forms.TextBox txtCashDonationd { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOthDonationC { get; set; }

        internal virtual System.Windows.Forms.TextBox txtCashDonationC { get; set; }

        internal virtual System.Windows.Forms.TextBox txtCashDonationB { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOthDonationB { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOthDonationA { get; set; }

        internal virtual System.Windows.Forms.TextBox txtCashDonationA { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprEIagri { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label188 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label236 { get; set; }
        internal virtual System.Windows.Forms.Label Label293 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage20 { get; set; }

        internal virtual System.Windows.Forms.Label Label381 { get; set; }
        internal virtual System.Windows.Forms.Label Label380 { get; set; }
        internal virtual System.Windows.Forms.Label Label379 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label294 { get; set; }
        internal virtual System.Windows.Forms.Label Label295 { get; set; }
        internal virtual System.Windows.Forms.Label Label384 { get; set; }
        internal virtual System.Windows.Forms.Label Label383 { get; set; }
        internal virtual System.Windows.Forms.Label Label382 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtAMTJC { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAMTTotAdj { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAMTAdj { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAMTTotInc { get; set; }

        internal virtual System.Windows.Forms.Label Label385 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTI115JC { get; set; }

        internal virtual System.Windows.Forms.TextBox txtdeemedTax { get; set; }

        internal virtual System.Windows.Forms.Label Label386 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtdeemedEducation { get; set; }

        internal virtual System.Windows.Forms.Label Label387 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtDeemedSurcharge { get; set; }

        internal virtual System.Windows.Forms.Label Label388 { get; set; }
        internal virtual System.Windows.Forms.Label Label389 { get; set; }
        internal virtual System.Windows.Forms.Label Label392 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTaxPaid115JD { get; set; }

        internal virtual System.Windows.Forms.Label Label391 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtGrossTaxPayable { get; set; }

        internal virtual System.Windows.Forms.Label Label390 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTaxPayable115JD { get; set; }

        internal virtual System.Windows.Forms.TextBox txtOSPassInc { get; set; }

        internal virtual System.Windows.Forms.TextBox txtdeemedIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtHPPassInc { get; set; }

        internal virtual System.Windows.Forms.TextBox txtHPArrears { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GGA { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label139 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80GGAOthMode { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGACash { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGAEligibleDon { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGADonation { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboRepCapacity { get; set; }

        internal virtual System.Windows.Forms.Label Label140 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtExemptDTAA { get; set; }

        internal virtual System.Windows.Forms.TextBox txtExemptPass { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label315 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label111 { get; set; }
        internal virtual System.Windows.Forms.Label Label316 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA3 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label393 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA4 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGBuyer { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprLTCGBuyer_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.GroupBox grbLTCGBuyer { get; set; }
        internal virtual System.Windows.Forms.Button btnCGBuyer { get; set; }
        internal virtual System.Windows.Forms.GroupBox grbSTCGBuyer { get; set; }
        internal virtual System.Windows.Forms.Button btnSTCGLand { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGBuyer { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSTCGBuyer_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalGrossSalary { get; set; }

        internal virtual System.Windows.Forms.Label Label16 { get; set; }
        internal virtual System.Windows.Forms.Label Label23 { get; set; }
        internal virtual System.Windows.Forms.Label Label6 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtNetSalary { get; set; }

        internal virtual System.Windows.Forms.Label Label396 { get; set; }
        internal virtual System.Windows.Forms.Label Label395 { get; set; }
        internal virtual System.Windows.Forms.Label Label394 { get; set; }
        internal virtual System.Windows.Forms.Label Label231 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtDeductionUS16 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSal16ii { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSal16iii { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSal16ia { get; set; }

        internal virtual System.Windows.Forms.GroupBox grbSal171 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprsal171 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprsal171_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Button btnSal171 { get; set; }
        internal virtual System.Windows.Forms.GroupBox grbSal172 { get; set; }
        internal virtual System.Windows.Forms.Button btnSal172 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprSal172 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSal172_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.GroupBox grbSal173 { get; set; }
        internal virtual System.Windows.Forms.Button btnSal173 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprSal173 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSal173_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Panel pnlLTCG1 { get; set; }
        internal virtual System.Windows.Forms.Button btnLTCG1 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGDeduct1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprLTCGDeduct1_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.LinkLabel LinkLabel1 { get; set; }
        internal virtual System.Windows.Forms.Label Label130 { get; set; }
        internal virtual System.Windows.Forms.GroupBox grbITRDetails { get; set; }
        internal virtual System.Windows.Forms.Button btnITRDetails { get; set; }
        internal virtual System.Windows.Forms.TextBox txtITRDetails { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage21 { get; set; }

        internal virtual System.Windows.Forms.TabPage TabPage22 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprCG112A { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost112A { get; set; }

        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A { get; set; }

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst112A { get; set; }

        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer112A { get; set; }

        internal virtual System.Windows.Forms.TextBox txtDeductions112A { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSaleValue112A { get; set; }

        internal virtual System.Windows.Forms.TextBox txtBalance112A { get; set; }

        internal virtual System.Windows.Forms.TextBox txtFamilyPension { get; set; }

        internal virtual System.Windows.Forms.Label Label102 { get; set; }
        internal virtual System.Windows.Forms.Label Label155 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtDeductionUs57iia { get; set; }

        internal virtual System.Windows.Forms.Label Label178 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboNonResJuri { get; set; }

        internal virtual System.Windows.Forms.Label Label203 { get; set; }
        internal virtual System.Windows.Forms.Label Label320 { get; set; }
        internal virtual System.Windows.Forms.Label Label318 { get; set; }
        internal virtual System.Windows.Forms.Label Label314 { get; set; }
        internal virtual System.Windows.Forms.Label Label312 { get; set; }
        internal virtual System.Windows.Forms.Label Label310 { get; set; }
        internal virtual System.Windows.Forms.Label Label298 { get; set; }
        internal virtual System.Windows.Forms.Label Label208 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label398 { get; set; }
        internal virtual System.Windows.Forms.Label Label399 { get; set; }
        internal virtual System.Windows.Forms.Label Label401 { get; set; }
        internal virtual System.Windows.Forms.Label Label402 { get; set; }
        internal virtual System.Windows.Forms.Label Label403 { get; set; }
        internal virtual System.Windows.Forms.Label Label404 { get; set; }
        internal virtual System.Windows.Forms.Label Label405 { get; set; }
        internal virtual System.Windows.Forms.Label Label407 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtBalance115AD { get; set; }

        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD { get; set; }

        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD { get; set; }

        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD { get; set; }

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst115AD { get; set; }

        internal virtual System.Windows.Forms.TextBox txtFMV115AD { get; set; }

        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD { get; set; }

        internal virtual System.Windows.Forms.TextBox txtDeductions115AD { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSaleValue115AD { get; set; }

        internal virtual System.Windows.Forms.Label Label408 { get; set; }
        internal virtual System.Windows.Forms.Label Label409 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboUnlisted { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboDirector { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboElectric { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboTravelExpenses { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboDiposited1Crore { get; set; }

        internal virtual System.Windows.Forms.TextBox txtElectric { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTravelExpenses { get; set; }

        internal virtual System.Windows.Forms.TextBox txtDiposited1Crore { get; set; }

        internal virtual System.Windows.Forms.Label Label410 { get; set; }
        internal virtual System.Windows.Forms.Label Label411 { get; set; }
        internal virtual System.Windows.Forms.Label Label412 { get; set; }
        internal virtual System.Windows.Forms.Label Label413 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboSevenProvo { get; set; }

        internal virtual System.Windows.Forms.Label Label414 { get; set; }
        internal virtual System.Windows.Forms.Label Label415 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtNoticeNumber { get; set; }

        internal virtual System.Windows.Forms.TextBox txtReprAadhar { get; set; }

        internal virtual System.Windows.Forms.Label Label429 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboRep { get; set; }

        internal virtual System.Windows.Forms.Label Label322 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtFMV112A { get; set; }

        internal virtual System.Windows.Forms.Label Label397 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80EEBAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80EEBAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label335 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80EEAAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80EEAAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label334 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtParentsSeniorCitizen { get; set; }

        internal virtual System.Windows.Forms.TextBox txtParents { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSelfAndFamily { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboSeniorCitizenFlag { get; set; }

        internal virtual System.Windows.Forms.TextBox txtEligibleAmountOfDedn { get; set; }

        internal virtual System.Windows.Forms.Label Label336 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn { get; set; }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn { get; set; }

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn { get; set; }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParents { get; set; }

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParents { get; set; }

        internal virtual System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn { get; set; }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn { get; set; }

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn { get; set; }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam { get; set; }

        internal virtual System.Windows.Forms.TextBox txtHealthInsPremSlfFam { get; set; }

        internal virtual System.Windows.Forms.Label Label406 { get; set; }
        internal virtual System.Windows.Forms.Label Label430 { get; set; }
        internal virtual System.Windows.Forms.Label Label431 { get; set; }
        internal virtual System.Windows.Forms.Label Label432 { get; set; }
        internal virtual System.Windows.Forms.Label Label433 { get; set; }
        internal virtual System.Windows.Forms.Label Label434 { get; set; }
        internal virtual System.Windows.Forms.Label Label435 { get; set; }
        internal virtual System.Windows.Forms.Label Label436 { get; set; }
        internal virtual System.Windows.Forms.Label Label437 { get; set; }
        internal virtual System.Windows.Forms.Label Label438 { get; set; }
        internal virtual System.Windows.Forms.Label Label439 { get; set; }
        internal virtual System.Windows.Forms.Label Label440 { get; set; }
        internal virtual System.Windows.Forms.Label Label441 { get; set; }
        internal virtual System.Windows.Forms.Label Label442 { get; set; }
        internal virtual System.Windows.Forms.Label Label443 { get; set; }
        internal virtual System.Windows.Forms.Label Label444 { get; set; }
        internal virtual System.Windows.Forms.Label Label445 { get; set; }
        internal virtual System.Windows.Forms.Label Label447 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboBankFlag { get; set; }

        internal virtual System.Windows.Forms.Label Label131 { get; set; }
        internal virtual System.Windows.Forms.Label Label306 { get; set; }
        internal virtual System.Windows.Forms.Label Label332 { get; set; }
        internal virtual System.Windows.Forms.Label Label448 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime { get; set; }

        internal virtual System.Windows.Forms.TextBox txtDividendsIncome { get; set; }

        internal virtual System.Windows.Forms.TextBox txtDividend22e { get; set; }

        internal virtual System.Windows.Forms.Label Label449 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTaxDeferred17 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTaxInc17 { get; set; }

        internal virtual System.Windows.Forms.Label Label416 { get; set; }
        internal virtual System.Windows.Forms.Label Label187 { get; set; }
        internal virtual System.Windows.Forms.Label Label417 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSurcharge25ofSIBeforeMarginal { get; set; }

        internal virtual System.Windows.Forms.Label Label418 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSurchargeOnAboveCroreBeforeMarginal { get; set; }

        internal virtual System.Windows.Forms.Label Label419 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboclauseiv7provisio139i { get; set; }

        internal virtual System.Windows.Forms.Label Label420 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtIncreliefus89A { get; set; }

        internal virtual System.Windows.Forms.Label Label421 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIISecondProviso { get; set; }

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIIFirstProviso { get; set; }

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XISecondProviso { get; set; }

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIFirstProviso { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprOS89A { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprOS89A_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label426 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtOSOthNotified89A { get; set; }

        internal virtual System.Windows.Forms.Label Label427 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtOSNotified89A { get; set; }

        internal virtual System.Windows.Forms.TextBox txtIntExp57 { get; set; }

        internal virtual System.Windows.Forms.Label Label428 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtUsrIntExp57 { get; set; }

        internal virtual System.Windows.Forms.Label Label400 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtIncreliefus89AOS { get; set; }

        internal virtual System.Windows.Forms.Label Label446 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTaxDeferredPayableCY { get; set; }

        internal virtual System.Windows.Forms.Label Label450 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage23 { get; set; }

        internal virtual System.Windows.Forms.Label Label451 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprESOP { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprESOP_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalTaxAttributedAmt { get; set; }

        internal virtual System.Windows.Forms.TextBox TextBox1 { get; set; }

        internal virtual System.Windows.Forms.Label Label452 { get; set; }
        internal virtual System.Windows.Forms.Label Label455 { get; set; }
        internal virtual System.Windows.Forms.Label Label425 { get; set; }
        internal virtual System.Windows.Forms.Label Label422 { get; set; }
        internal virtual System.Windows.Forms.Label Label423 { get; set; }
        internal virtual System.Windows.Forms.Label Label424 { get; set; }
        internal virtual System.Windows.Forms.TabPage TabPage24 { get; set; }

        internal virtual System.Windows.Forms.Label Label454 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtTotalVDA { get; set; }

        internal virtual System.Windows.Forms.Label Label453 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprVDA { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label lblITR2 { get; set; }
        internal virtual System.Windows.Forms.Label Label456 { get; set; }
        internal virtual System.Windows.Forms.TextBox txttotVDA { get; set; }

        internal virtual System.Windows.Forms.TextBox txtCGC3 { get; set; }

        internal virtual System.Windows.Forms.Label Label457 { get; set; }
        internal virtual System.Windows.Forms.Label Label458 { get; set; }
        internal virtual System.Windows.Forms.Label Label459 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtBTI3d { get; set; }

        internal virtual System.Windows.Forms.Label Label460 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtBTI3e { get; set; }

        internal virtual System.Windows.Forms.Label Label461 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread1 { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprTCS { get; set; }
        internal virtual System.Windows.Forms.TextBox txtIncomeNotifiedPrYr89AOS { get; set; }

        internal virtual System.Windows.Forms.Label Label462 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80CCHAllowable { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80CCHAmt { get; set; }

        internal virtual System.Windows.Forms.Label Label463 { get; set; }
        internal virtual System.Windows.Forms.Label Label464 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtsebiRegnNo { get; set; }

        internal virtual System.Windows.Forms.Label Label465 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboFiiFpiFlag { get; set; }

        internal virtual System.Windows.Forms.Label Label466 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtVerPlace { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax { get; set; }

        internal virtual System.Windows.Forms.Label Label467 { get; set; }
        internal virtual System.Windows.Forms.Label Label470 { get; set; }
        internal virtual System.Windows.Forms.Label Label469 { get; set; }
        internal virtual System.Windows.Forms.MaskedTextBox mskLEIDate { get; set; }

        internal virtual System.Windows.Forms.TextBox txtLEINumber { get; set; }

        internal virtual System.Windows.Forms.Label Label468 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSec562XIII { get; set; }

        internal virtual System.Windows.Forms.Label Label471 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtSec562XII { get; set; }

        internal virtual System.Windows.Forms.Label Label319 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread sprOSPTISI { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView sprOSPTISI_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtWinningonlinegame { get; set; }

        internal virtual System.Windows.Forms.Label Label472 { get; set; }
        internal virtual System.Windows.Forms.TextBox txt80GGCOther { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGCCash { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt { get; set; }

        internal virtual System.Windows.Forms.TextBox txt80GGCTotal { get; set; }

        internal virtual System.Windows.Forms.Label Label473 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread spr80GGC { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label474 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread spr80DD { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox TextBox3 { get; set; }

        internal virtual System.Windows.Forms.Label Label64 { get; set; }
        internal virtual System.Windows.Forms.PictureBox piclocknewregime { get; set; }

        internal virtual System.Windows.Forms.TextBox txtDPIITRegNo { get; set; }

        internal virtual System.Windows.Forms.Label Label475 { get; set; }
        internal virtual System.Windows.Forms.TextBox txtPanofStartUp { get; set; }

        internal virtual System.Windows.Forms.Label Label476 { get; set; }
        internal virtual System.Windows.Forms.ComboBox cboITRDueDate { get; set; }

        internal virtual System.Windows.Forms.Label Label477 { get; set; }
        internal virtual System.Windows.Forms.Label Label480 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread spr80U { get; set; }
        internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.CheckBox chkprintdate { get; set; }

        internal virtual System.Windows.Forms.CheckBox ChkuploadITR { get; set; }

        internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff { get; set; }

        internal virtual System.Windows.Forms.CheckBox chkPDF { get; set; }

        private string filePath;
        private string strAssessmentYear;
        private string streReturnFile;
        private string streReturnFileRevised;
        private string streReturnFileIntimation;
        private string streReturnFileDefective;
        private string strAckNo;
        private string strAckDate;
        private string strefilingPwd;
        private string strITRName;
        private string strVerDate;
        private string ITRDetailsTag;
        private bool blnLoadFormITR;
        private bool blnNonAck;
        private bool blnSaveReturn;
        private bool blnNewTaxRegime;
        private double dblDTAAInc;
        private double dblDTAATax;
        private const int ROMAN_CAPITAL = 1;
        private const int ROMAN_SMALL = 2;
        private System.Data.DataTable dt1;
        private short intM;
        private System.Data.DataTable dtTaxDetails;
        private System.Data.DataTable dtAssesseeInfo;
        private System.Data.DataTable dtSal_89A;
        private System.Data.DataTable dtLTCG_Improve;
        private System.Data.DataTable dtESOP;
        private double dblDividendIncome115AD1I;
        private double dblDividendIncome115A1AA;
        private double dblDividendIncome115AC1B;
        private double dblDividendIncome115ACA1A;
    }
}
