using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR622_Oth : System.Windows.Forms.Form
    {
        private System.ComponentModel.IContainer components;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabControl1")]
        private System.Windows.Forms.TabControl _TabControl1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage1")]
        private System.Windows.Forms.TabPage _TabPage1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage2")]
        private System.Windows.Forms.TabPage _TabPage2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Panel1")]
        private System.Windows.Forms.Panel _Panel1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Panel2")]
        private System.Windows.Forms.Panel _Panel2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSHDtlsAnyTimePrevYearSU")]
        private FarPoint.Win.Spread.FpSpread _sprSHDtlsAnyTimePrevYearSU;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSHDtlsAnyTimePrevYearSU_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSHDtlsAnyTimePrevYearSU_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label4")]
        private System.Windows.Forms.Label _Label4;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsShareAppMoneyAlltEndPrvYr")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsShareAppMoneyAlltEndPrvYr;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label5")]
        private System.Windows.Forms.Label _Label5;
        [System.Runtime.CompilerServices.AccessedThroughProperty("DtlsSHEndPreviousYearSU")]
        private FarPoint.Win.Spread.FpSpread _DtlsSHEndPreviousYearSU;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsSHEndPreviousYearSU_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsSHEndPreviousYearSU_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label6")]
        private System.Windows.Forms.Label _Label6;
        [System.Runtime.CompilerServices.AccessedThroughProperty("FpSpread1")]
        private FarPoint.Win.Spread.FpSpread _FpSpread1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("SheetView1")]
        private FarPoint.Win.Spread.SheetView _SheetView1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label1")]
        private System.Windows.Forms.Label _Label1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("FpSpread2")]
        private FarPoint.Win.Spread.FpSpread _FpSpread2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("SheetView2")]
        private FarPoint.Win.Spread.SheetView _SheetView2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label2")]
        private System.Windows.Forms.Label _Label2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("FpSpread3")]
        private FarPoint.Win.Spread.FpSpread _FpSpread3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("SheetView3")]
        private FarPoint.Win.Spread.SheetView _SheetView3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label3")]
        private System.Windows.Forms.Label _Label3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label8")]
        private System.Windows.Forms.Label _Label8;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label7")]
        private System.Windows.Forms.Label _Label7;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage3")]
        private System.Windows.Forms.TabPage _TabPage3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label9")]
        private System.Windows.Forms.Label _Label9;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label10")]
        private System.Windows.Forms.Label _Label10;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label11")]
        private System.Windows.Forms.Label _Label11;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsLoansAdvancesSU")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsLoansAdvancesSU;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsLoansAdvancesSU_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsLoansAdvancesSU_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label12")]
        private System.Windows.Forms.Label _Label12;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsOtherSecuritiesUC")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsOtherSecuritiesUC;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsOtherSecuritiesUC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsOtherSecuritiesUC_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label14")]
        private System.Windows.Forms.Label _Label14;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label13")]
        private System.Windows.Forms.Label _Label13;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsUnListedEquitySharesUC")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsUnListedEquitySharesUC;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsUnListedEquitySharesUC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsUnListedEquitySharesUC_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label15")]
        private System.Windows.Forms.Label _Label15;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsCapitalContributionOthEntityUC")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsCapitalContributionOthEntityUC;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsCapitalContributionOthEntityUC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsCapitalContributionOthEntityUC_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label16")]
        private System.Windows.Forms.Label _Label16;
        [System.Runtime.CompilerServices.AccessedThroughProperty("spr")]
        private FarPoint.Win.Spread.FpSpread _spr;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsLoansAdvancesUC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsLoansAdvancesUC_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label17")]
        private System.Windows.Forms.Label _Label17;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsVehiclestransportUC")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsVehiclestransportUC;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsVehiclestransportUC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsVehiclestransportUC_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label18")]
        private System.Windows.Forms.Label _Label18;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsJewelleryArchCollectionsUC")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsJewelleryArchCollectionsUC;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsJewelleryArchCollectionsUC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsJewelleryArchCollectionsUC_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label19")]
        private System.Windows.Forms.Label _Label19;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsLiabilitiesUC")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsLiabilitiesUC;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsLiabilitiesUC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsLiabilitiesUC_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage5")]
        private System.Windows.Forms.TabPage _TabPage5;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSHDtlsAnyTimePrevYearUC")]
        private FarPoint.Win.Spread.FpSpread _sprSHDtlsAnyTimePrevYearUC;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSHDtlsAnyTimePrevYearUC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSHDtlsAnyTimePrevYearUC_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label24")]
        private System.Windows.Forms.Label _Label24;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsEquityShareEndPrvYr")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsEquityShareEndPrvYr;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsEquityShareEndPrvYr_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsEquityShareEndPrvYr_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label25")]
        private System.Windows.Forms.Label _Label25;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsSHEndPreviousYearUC")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsSHEndPreviousYearUC;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsSHEndPreviousYearUC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsSHEndPreviousYearUC_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label26")]
        private System.Windows.Forms.Label _Label26;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label27")]
        private System.Windows.Forms.Label _Label27;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label32")]
        private System.Windows.Forms.Label _Label32;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsListedEquitySharesUC")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsListedEquitySharesUC;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsListedEquitySharesUC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsListedEquitySharesUC_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsBldLandNotResHouseUC")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsBldLandNotResHouseUC;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsBldLandNotResHouseUC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsBldLandNotResHouseUC_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsBldLandResHouseUC")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsBldLandResHouseUC;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsBldLandResHouseUC_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsBldLandResHouseUC_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label28")]
        private System.Windows.Forms.Label _Label28;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label29")]
        private System.Windows.Forms.Label _Label29;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label30")]
        private System.Windows.Forms.Label _Label30;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label31")]
        private System.Windows.Forms.Label _Label31;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsBldLandNotResHouseSU")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsBldLandNotResHouseSU;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsBldLandNotResHouseSU_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsBldLandNotResHouseSU_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsBldLandResHouseSU")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsBldLandResHouseSU;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsBldLandResHouseSU_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsBldLandResHouseSU_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsCapitalContributionSU")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsCapitalContributionSU;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsCapitalContributionSU_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsCapitalContributionSU_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label38")]
        private System.Windows.Forms.Label _Label38;
        [System.Runtime.CompilerServices.AccessedThroughProperty("FpSpread24")]
        private FarPoint.Win.Spread.FpSpread _FpSpread24;
        [System.Runtime.CompilerServices.AccessedThroughProperty("SheetView24")]
        private FarPoint.Win.Spread.SheetView _SheetView24;
        [System.Runtime.CompilerServices.AccessedThroughProperty("FpSpread25")]
        private FarPoint.Win.Spread.FpSpread _FpSpread25;
        [System.Runtime.CompilerServices.AccessedThroughProperty("SheetView25")]
        private FarPoint.Win.Spread.SheetView _SheetView25;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label33")]
        private System.Windows.Forms.Label _Label33;
        [System.Runtime.CompilerServices.AccessedThroughProperty("FpSpread26")]
        private FarPoint.Win.Spread.FpSpread _FpSpread26;
        [System.Runtime.CompilerServices.AccessedThroughProperty("SheetView26")]
        private FarPoint.Win.Spread.SheetView _SheetView26;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label34")]
        private System.Windows.Forms.Label _Label34;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label35")]
        private System.Windows.Forms.Label _Label35;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label36")]
        private System.Windows.Forms.Label _Label36;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label37")]
        private System.Windows.Forms.Label _Label37;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsAcqustSharesSecuritiesSU")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsAcqustSharesSecuritiesSU;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsAcqustSharesSecuritiesSU_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsAcqustSharesSecuritiesSU_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label39")]
        private System.Windows.Forms.Label _Label39;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsVehiclestransportSU")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsVehiclestransportSU;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsVehiclestransportSU_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsVehiclestransportSU_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label40")]
        private System.Windows.Forms.Label _Label40;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label41")]
        private System.Windows.Forms.Label _Label41;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsArchaeologicalCollctSU")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsArchaeologicalCollctSU;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsArchaeologicalCollctSU_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsArchaeologicalCollctSU_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsJewelleryAcquiredSU")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsJewelleryAcquiredSU;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsJewelleryAcquiredSU_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsJewelleryAcquiredSU_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label42")]
        private System.Windows.Forms.Label _Label42;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label43")]
        private System.Windows.Forms.Label _Label43;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsLiabilitiesSU")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsLiabilitiesSU;
        [System.Runtime.CompilerServices.AccessedThroughProperty("btnSave")]
        private System.Windows.Forms.Button _btnSave;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsLiabilitiesSU_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDtlsLiabilitiesSU_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsSHEndPreviousYearSU")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsSHEndPreviousYearSU;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDtlsLoansAdvancesUC")]
        private FarPoint.Win.Spread.FpSpread _sprDtlsLoansAdvancesUC;
        [System.Runtime.CompilerServices.AccessedThroughProperty("mnuOption")]
        private System.Windows.Forms.ContextMenuStrip _mnuOption;
        [System.Runtime.CompilerServices.AccessedThroughProperty("mnuDeleteRow")]
        private System.Windows.Forms.ToolStripMenuItem _mnuDeleteRow;
        [System.Runtime.CompilerServices.AccessedThroughProperty("btnClose")]
        private System.Windows.Forms.Button _btnClose;

        public frmITR622_Oth()
        {
            Load += new System.EventHandler(frmITR622_Oth_Load);
            InitializeComponent();
        }

        // Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }
    }
}
