namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        private System.ComponentModel.IContainer components;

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

        internal virtual FarPoint.Win.Spread.FpSpread spr80GA { get; set; }

        internal virtual System.Windows.Forms.Label Label185 { get; set; }
        internal virtual System.Windows.Forms.Label Label184 { get; set; }
        internal virtual System.Windows.Forms.Label Label183 { get; set; }
        internal virtual System.Windows.Forms.Label Label182 { get; set; }
        internal virtual System.Windows.Forms.Label Label181 { get; set; }
        internal virtual FarPoint.Win.Spread.FpSpread spr80GD { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GC { get; set; }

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
