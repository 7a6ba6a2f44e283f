/*
 * Declares private fields of the partial form class frmITR6_Oth, typed as Windows Forms controls
 * and FarPoint Spread grids (FpSpread) with their sheet views (SheetView). No field gets a value
 * here, so each stays null until other code of the same class assigns it. The fields are private,
 * so only code of this partial class can set or read them.
 */
using FarPoint.Win.Spread;
using System.Data;
using System.Windows.Forms;

// Members that the files of frmITR6_Oth use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR6_Oth
    {

        /// <summary>
        /// _DtlsSHEndPreviousYearSU differs from _sprDtlsSHEndPreviousYearSU by the missing "spr"
        /// prefix, so they are two separate fields and assigning one leaves the other null.
        /// </summary>
        private FpSpread _DtlsSHEndPreviousYearSU;

        /// <summary>
        /// The numbered grids pair by number with the numbered SheetView fields below: _FpSpread1
        /// with _SheetView1, and so on for 2, 3, 24, 25 and 26.
        /// </summary>
        private FpSpread _FpSpread1;

        private FpSpread _FpSpread2;

        private FpSpread _FpSpread24;

        private FpSpread _FpSpread25;

        private FpSpread _FpSpread26;

        private FpSpread _FpSpread3;

        private Label _Label1;

        private Label _Label10;

        private Label _Label11;

        private Label _Label12;

        private Label _Label13;

        private Label _Label14;

        private Label _Label15;

        private Label _Label16;

        private Label _Label17;

        private Label _Label18;

        private System.Windows.Forms.Label _Label19;

        private Label _Label2;

        private Label _Label24;

        private Label _Label25;

        private Label _Label26;

        private Label _Label27;

        private Label _Label28;

        private Label _Label29;

        private Label _Label3;

        private Label _Label30;

        private Label _Label31;

        private Label _Label32;

        private Label _Label33;

        private Label _Label34;

        private Label _Label35;

        private Label _Label36;

        private Label _Label37;

        private Label _Label38;

        private Label _Label39;

        private Label _Label4;

        private Label _Label40;

        private Label _Label41;

        private Label _Label42;

        private Label _Label43;

        private Label _Label5;

        private Label _Label6;

        private Label _Label7;

        private Label _Label8;

        private Label _Label9;

        private Panel _Panel1;

        private Panel _Panel2;

        /// <summary>
        /// Each _SheetViewN shares its number N with the grid _FpSpreadN above. When adding,
        /// removing or renaming one of the pair, change its partner too.
        /// </summary>
        private SheetView _SheetView1;

        private SheetView _SheetView2;

        private SheetView _SheetView24;

        private SheetView _SheetView25;

        private SheetView _SheetView26;

        private SheetView _SheetView3;

        private TabControl _TabControl1;

        private TabPage _TabPage1;

        private TabPage _TabPage2;

        private TabPage _TabPage3;

        private System.Windows.Forms.TabPage _TabPage5;

        private Button _btnClose;

        private Button _btnSave;

        /// <summary>
        /// _mnuDeleteRow and _mnuOption are separate fields, and nothing here adds the menu item to
        /// the context menu.
        /// </summary>
        private ToolStripMenuItem _mnuDeleteRow;

        private ContextMenuStrip _mnuOption;

        /// <summary>
        /// _spr is a grid with no SheetView field of matching name, unlike the _sprDtls grids that
        /// follow.
        /// </summary>
        private FpSpread _spr;

        /// <summary>
        /// From here to the end, each grid field is followed by a SheetView field with the same
        /// name plus "_Sheet1". Keep each pair together when adding or renaming one.
        /// </summary>
        private FpSpread _sprDtlsAcqustSharesSecuritiesSU;

        private SheetView _sprDtlsAcqustSharesSecuritiesSU_Sheet1;

        private FpSpread _sprDtlsArchaeologicalCollctSU;

        private SheetView _sprDtlsArchaeologicalCollctSU_Sheet1;

        /// <summary>
        /// The fully qualified FarPoint.Win.Spread.FpSpread and SheetView types here are the same
        /// types as the short FpSpread and SheetView names above, which resolve through the using
        /// directive.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprDtlsBldLandNotResHouseSU;

        private FarPoint.Win.Spread.SheetView _sprDtlsBldLandNotResHouseSU_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDtlsBldLandNotResHouseUC;

        private FarPoint.Win.Spread.SheetView _sprDtlsBldLandNotResHouseUC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDtlsBldLandResHouseSU;

        private FarPoint.Win.Spread.SheetView _sprDtlsBldLandResHouseSU_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDtlsBldLandResHouseUC;

        private FarPoint.Win.Spread.SheetView _sprDtlsBldLandResHouseUC_Sheet1;

        private FpSpread _sprDtlsCapitalContributionOthEntityUC;

        private SheetView _sprDtlsCapitalContributionOthEntityUC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDtlsCapitalContributionSU;

        private FarPoint.Win.Spread.SheetView _sprDtlsCapitalContributionSU_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDtlsEquityShareEndPrvYr;

        private FarPoint.Win.Spread.SheetView _sprDtlsEquityShareEndPrvYr_Sheet1;

        private FpSpread _sprDtlsJewelleryAcquiredSU;

        private SheetView _sprDtlsJewelleryAcquiredSU_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDtlsJewelleryArchCollectionsUC;

        private FarPoint.Win.Spread.SheetView _sprDtlsJewelleryArchCollectionsUC_Sheet1;

        private FpSpread _sprDtlsLiabilitiesSU;

        private SheetView _sprDtlsLiabilitiesSU_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDtlsLiabilitiesUC;

        private FarPoint.Win.Spread.SheetView _sprDtlsLiabilitiesUC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDtlsListedEquitySharesUC;

        private FarPoint.Win.Spread.SheetView _sprDtlsListedEquitySharesUC_Sheet1;

        private FpSpread _sprDtlsLoansAdvancesSU;

        private SheetView _sprDtlsLoansAdvancesSU_Sheet1;

        private FpSpread _sprDtlsLoansAdvancesUC;

        private SheetView _sprDtlsLoansAdvancesUC_Sheet1;

        private FpSpread _sprDtlsOtherSecuritiesUC;

        private SheetView _sprDtlsOtherSecuritiesUC_Sheet1;

        /// <summary>
        /// This is the "spr"-prefixed grid, distinct from _DtlsSHEndPreviousYearSU. Its sheet view
        /// follows as _sprDtlsSHEndPreviousYearSU_Sheet1.
        /// </summary>
        private FpSpread _sprDtlsSHEndPreviousYearSU;

        private SheetView _sprDtlsSHEndPreviousYearSU_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDtlsSHEndPreviousYearUC;

        private FarPoint.Win.Spread.SheetView _sprDtlsSHEndPreviousYearUC_Sheet1;

        private FpSpread _sprDtlsShareAppMoneyAlltEndPrvYr;

        private SheetView _sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1;

        private FpSpread _sprDtlsUnListedEquitySharesUC;

        private SheetView _sprDtlsUnListedEquitySharesUC_Sheet1;

        private FpSpread _sprDtlsVehiclestransportSU;

        private SheetView _sprDtlsVehiclestransportSU_Sheet1;

        private FpSpread _sprDtlsVehiclestransportUC;

        private SheetView _sprDtlsVehiclestransportUC_Sheet1;

        /// <summary>
        /// The last two pairs, for the SU and UC suffixes, follow the same grid-then-"_Sheet1"
        /// naming as the _sprDtls pairs above.
        /// </summary>
        private FpSpread _sprSHDtlsAnyTimePrevYearSU;

        private SheetView _sprSHDtlsAnyTimePrevYearSU_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSHDtlsAnyTimePrevYearUC;

        private FarPoint.Win.Spread.SheetView _sprSHDtlsAnyTimePrevYearUC_Sheet1;

    }
}
