/*
 * Holds the form's control backing fields and working state, and recalculates the return's totals
 * as boxes and grids change. The text-box handlers read sibling boxes through Conversion.Val and
 * write derived totals into other boxes. That starts a chain: tax payable on total income gives
 * the figure after the 87A rebate and then gross liability; gross liability less relief gives net
 * liability; net liability plus interest gives aggregate liability. FillScheduleTDS reads payment
 * and TDS/TCS records for the assessee and year held in TPITRMod1, spreads them over four grids,
 * and then raises each grid's Change handler. The grid handlers add rows on Advance, re-sum a
 * column on Change, and on MouseDown store the grid in TPITRMod1.activeSpread.
 */
using ElvaTec;
using ElveTra.My;
using ElveTra;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using System.CodeDom.Compiler;
using System.CodeDom;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.Odbc;
using System.Data;
using System.Diagnostics;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Runtime.Versioning;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography;
using System.Windows.Forms;
using System;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon;
using static BriteRex.API21.ITR3U_24MainJson;

// Members that the files of frmITR2U_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR2U_25
    {
        /// <summary>
        /// The underscore-prefixed fields hold the controls behind the form's like-named
        /// properties, and the form's code reaches the controls through those properties. A field
        /// with no initializer is null until something assigns it, so any property read before the
        /// controls are set up returns null.
        /// </summary>
        private System.Windows.Forms.CheckBox _ChkManual;

        private System.Windows.Forms.CheckBox _ChkMaxMin;

        private CheckBox _ChkuploadITR;

        private Label _Label10;

        private Label _Label100;

        private Label _Label101;

        private Label _Label102;

        private Label _Label103;

        private Label _Label104;

        private Label _Label105;

        private Label _Label106;

        private Label _Label107;

        private Label _Label108;

        private Label _Label109;

        private Label _Label11;

        private Label _Label110;

        /// <summary>
        /// Field declarations here are spelled with Label, System.Windows.Forms.Label or
        /// global::System.Windows.Forms.Label. The spelling does not change what a field holds. A
        /// gap in the numbering, such as no _Label111, only means no field of that number is
        /// declared here.
        /// </summary>
        private System.Windows.Forms.Label _Label112;

        private Label _Label113;

        private Label _Label114;

        private Label _Label115;

        private Label _Label116;

        private Label _Label117;

        private Label _Label118;

        private Label _Label119;

        private Label _Label12;

        private Label _Label120;

        private Label _Label121;

        private Label _Label124;

        private Label _Label125;

        private Label _Label126;

        private Label _Label13;

        private Label _Label130;

        private System.Windows.Forms.Label _Label132;

        private Label _Label14;

        private System.Windows.Forms.Label _Label141;

        private Label _Label149;

        private Label _Label15;

        private Label _Label155;

        private Label _Label17;

        private Label _Label175;

        private Label _Label178;

        private System.Windows.Forms.Label _Label179;

        private Label _Label18;

        private Label _Label181;

        private Label _Label182;

        private Label _Label183;

        private Label _Label184;

        private Label _Label185;

        private Label _Label186;

        private Label _Label188;

        private Label _Label19;

        private Label _Label193;

        private Label _Label194;

        private Label _Label195;

        private Label _Label2;

        private Label _Label20;

        private System.Windows.Forms.Label _Label202;

        private Label _Label203;

        private global::System.Windows.Forms.Label _Label208;

        private Label _Label21;

        private System.Windows.Forms.Label _Label213;

        private System.Windows.Forms.Label _Label214;

        private System.Windows.Forms.Label _Label215;

        private System.Windows.Forms.Label _Label216;

        private System.Windows.Forms.Label _Label217;

        private Label _Label22;

        private System.Windows.Forms.Label _Label223;

        private System.Windows.Forms.Label _Label224;

        private System.Windows.Forms.Label _Label228;

        private System.Windows.Forms.Label _Label229;

        private System.Windows.Forms.Label _Label230;

        private Label _Label235;

        private Label _Label236;

        private System.Windows.Forms.Label _Label237;

        private System.Windows.Forms.Label _Label238;

        private System.Windows.Forms.Label _Label239;

        private Label _Label24;

        private System.Windows.Forms.Label _Label240;

        private System.Windows.Forms.Label _Label241;

        private System.Windows.Forms.Label _Label242;

        private System.Windows.Forms.Label _Label243;

        private System.Windows.Forms.Label _Label244;

        private System.Windows.Forms.Label _Label245;

        private System.Windows.Forms.Label _Label246;

        private System.Windows.Forms.Label _Label247;

        private System.Windows.Forms.Label _Label248;

        private System.Windows.Forms.Label _Label249;

        private Label _Label25;

        private System.Windows.Forms.Label _Label250;

        private System.Windows.Forms.Label _Label251;

        private System.Windows.Forms.Label _Label252;

        private System.Windows.Forms.Label _Label253;

        private System.Windows.Forms.Label _Label254;

        private System.Windows.Forms.Label _Label255;

        private System.Windows.Forms.Label _Label256;

        private System.Windows.Forms.Label _Label257;

        private System.Windows.Forms.Label _Label258;

        private System.Windows.Forms.Label _Label259;

        private Label _Label26;

        private System.Windows.Forms.Label _Label260;

        private System.Windows.Forms.Label _Label261;

        private System.Windows.Forms.Label _Label262;

        private System.Windows.Forms.Label _Label263;

        private System.Windows.Forms.Label _Label264;

        private System.Windows.Forms.Label _Label265;

        private System.Windows.Forms.Label _Label266;

        private System.Windows.Forms.Label _Label267;

        private System.Windows.Forms.Label _Label268;

        private System.Windows.Forms.Label _Label269;

        private System.Windows.Forms.Label _Label270;

        private System.Windows.Forms.Label _Label271;

        private System.Windows.Forms.Label _Label272;

        private System.Windows.Forms.Label _Label279;

        private System.Windows.Forms.Label _Label280;

        private System.Windows.Forms.Label _Label281;

        private System.Windows.Forms.Label _Label282;

        private System.Windows.Forms.Label _Label284;

        private System.Windows.Forms.Label _Label285;

        private System.Windows.Forms.Label _Label286;

        private System.Windows.Forms.Label _Label287;

        private System.Windows.Forms.Label _Label289;

        private Label _Label293;

        private Label _Label294;

        private Label _Label295;

        private Label _Label298;

        private Label _Label3;

        private Label _Label306;

        private Label _Label310;

        private Label _Label312;

        private Label _Label314;

        private Label _Label318;

        private Label _Label319;

        private Label _Label320;

        private global::System.Windows.Forms.Label _Label322;

        private Label _Label332;

        private global::System.Windows.Forms.Label _Label334;

        private global::System.Windows.Forms.Label _Label335;

        private global::System.Windows.Forms.Label _Label336;

        private Label _Label34;

        private System.Windows.Forms.Label _Label35;

        private System.Windows.Forms.Label _Label36;

        private System.Windows.Forms.Label _Label37;

        private Label _Label379;

        private System.Windows.Forms.Label _Label38;

        private Label _Label380;

        private Label _Label381;

        private Label _Label382;

        private Label _Label383;

        private Label _Label384;

        private Label _Label385;

        private Label _Label386;

        private Label _Label387;

        private Label _Label388;

        private Label _Label389;

        private System.Windows.Forms.Label _Label39;

        private Label _Label391;

        private Label _Label392;

        private global::System.Windows.Forms.Label _Label397;

        private global::System.Windows.Forms.Label _Label398;

        private global::System.Windows.Forms.Label _Label399;

        private System.Windows.Forms.Label _Label40;

        private global::System.Windows.Forms.Label _Label401;

        private global::System.Windows.Forms.Label _Label402;

        private global::System.Windows.Forms.Label _Label403;

        private global::System.Windows.Forms.Label _Label404;

        private global::System.Windows.Forms.Label _Label405;

        private global::System.Windows.Forms.Label _Label407;

        private global::System.Windows.Forms.Label _Label408;

        private global::System.Windows.Forms.Label _Label409;

        private System.Windows.Forms.Label _Label41;

        private global::System.Windows.Forms.Label _Label410;

        private global::System.Windows.Forms.Label _Label411;

        private global::System.Windows.Forms.Label _Label412;

        private global::System.Windows.Forms.Label _Label413;

        private global::System.Windows.Forms.Label _Label414;

        private global::System.Windows.Forms.Label _Label415;

        private System.Windows.Forms.Label _Label42;

        private global::System.Windows.Forms.Label _Label429;

        private System.Windows.Forms.Label _Label43;

        private System.Windows.Forms.Label _Label44;

        private System.Windows.Forms.Label _Label45;

        private System.Windows.Forms.Label _Label46;

        private System.Windows.Forms.Label _Label47;

        private Label _Label472;

        private Label _Label473;

        private Label _Label474;

        private Label _Label475;

        private Label _Label476;

        private Label _Label477;

        private Label _Label478;

        private Label _Label479;

        private System.Windows.Forms.Label _Label48;

        private Label _Label480;

        private Label _Label481;

        private Label _Label482;

        private Label _Label483;

        private Label _Label484;

        private Label _Label485;

        private Label _Label486;

        private Label _Label487;

        private Label _Label488;

        private Label _Label489;

        private System.Windows.Forms.Label _Label49;

        private Label _Label490;

        private Label _Label491;

        private Label _Label492;

        private Label _Label493;

        private Label _Label494;

        private Label _Label495;

        private Label _Label496;

        private Label _Label497;

        private Label _Label498;

        private Label _Label499;

        private System.Windows.Forms.Label _Label50;

        private Label _Label500;

        private Label _Label501;

        private Label _Label502;

        private System.Windows.Forms.Label _Label503;

        private Label _Label504;

        private Label _Label505;

        private Label _Label506;

        private Label _Label507;

        private System.Windows.Forms.Label _Label508;

        private System.Windows.Forms.Label _Label509;

        private System.Windows.Forms.Label _Label51;

        private System.Windows.Forms.Label _Label510;

        private System.Windows.Forms.Label _Label511;

        private System.Windows.Forms.Label _Label512;

        private System.Windows.Forms.Label _Label513;

        private System.Windows.Forms.Label _Label514;

        private System.Windows.Forms.Label _Label515;

        private System.Windows.Forms.Label _Label516;

        private System.Windows.Forms.Label _Label517;

        private System.Windows.Forms.Label _Label518;

        private System.Windows.Forms.Label _Label519;

        private System.Windows.Forms.Label _Label52;

        private System.Windows.Forms.Label _Label520;

        private System.Windows.Forms.Label _Label521;

        private System.Windows.Forms.Label _Label522;

        private System.Windows.Forms.Label _Label523;

        private System.Windows.Forms.Label _Label524;

        private System.Windows.Forms.Label _Label525;

        private System.Windows.Forms.Label _Label526;

        private System.Windows.Forms.Label _Label527;

        private System.Windows.Forms.Label _Label528;

        private System.Windows.Forms.Label _Label529;

        private Label _Label53;

        private System.Windows.Forms.Label _Label530;

        private System.Windows.Forms.Label _Label531;

        private System.Windows.Forms.Label _Label532;

        private System.Windows.Forms.Label _Label533;

        private System.Windows.Forms.Label _Label534;

        private System.Windows.Forms.Label _Label535;

        private System.Windows.Forms.Label _Label54;

        private System.Windows.Forms.Label _Label55;

        private System.Windows.Forms.Label _Label56;

        private System.Windows.Forms.Label _Label57;

        private System.Windows.Forms.Label _Label58;

        private System.Windows.Forms.Label _Label59;

        private System.Windows.Forms.Label _Label60;

        private System.Windows.Forms.Label _Label61;

        private Label _Label62;

        private Label _Label63;

        private Label _Label64;

        private Label _Label65;

        private Label _Label66;

        private Label _Label67;

        private Label _Label68;

        private Label _Label69;

        private Label _Label70;

        private Label _Label71;

        private Label _Label72;

        private Label _Label73;

        private Label _Label74;

        private Label _Label75;

        private Label _Label76;

        private Label _Label77;

        private Label _Label78;

        private Label _Label79;

        private Label _Label80;

        private Label _Label81;

        private Label _Label82;

        private Label _Label83;

        private Label _Label84;

        private System.Windows.Forms.Label _Label85;

        private Label _Label86;

        private Label _Label87;

        private Label _Label88;

        private Label _Label89;

        private Label _Label9;

        private Label _Label90;

        private Label _Label91;

        private Label _Label92;

        private Label _Label93;

        private Label _Label94;

        private Label _Label95;

        private Label _Label96;

        private Label _Label97;

        private Label _Label98;

        private Label _Label99;

        /// <summary>
        /// The three link labels include _LinkRefBFLA. Its name, like the grid names below, is kept
        /// exactly as the form's code uses it.
        /// </summary>
        private LinkLabel _LinkLabel1;

        private System.Windows.Forms.LinkLabel _LinkLabel2;

        private System.Windows.Forms.LinkLabel _LinkRefBFLA;

        private System.Windows.Forms.Panel _Panel1;

        private System.Windows.Forms.Panel _Panel3;

        /// <summary>
        /// Only the tab pages that the form's code uses are declared, so page numbers such as 1,
        /// 15, 16, 23 and 24 are absent.
        /// </summary>
        private System.Windows.Forms.TabControl _TabControl1;

        private System.Windows.Forms.TabPage _TabPage10;

        private System.Windows.Forms.TabPage _TabPage11;

        private System.Windows.Forms.TabPage _TabPage12;

        private System.Windows.Forms.TabPage _TabPage13;

        private System.Windows.Forms.TabPage _TabPage14;

        private TabPage _TabPage17;

        private TabPage _TabPage18;

        private TabPage _TabPage19;

        private System.Windows.Forms.TabPage _TabPage2;

        private TabPage _TabPage20;

        private TabPage _TabPage21;

        private TabPage _TabPage22;

        private System.Windows.Forms.TabPage _TabPage25;

        private System.Windows.Forms.TabPage _TabPage26;

        private System.Windows.Forms.TabPage _TabPage3;

        private System.Windows.Forms.TabPage _TabPage4;

        private System.Windows.Forms.TabPage _TabPage5;

        private System.Windows.Forms.TabPage _TabPage6;

        private System.Windows.Forms.TabPage _TabPage7;

        private System.Windows.Forms.TabPage _TabPage8;

        private System.Windows.Forms.TabPage _TabPage9;

        private System.Windows.Forms.TextBox _TextBox12;

        private System.Windows.Forms.TextBox _TextBox13;

        private System.Windows.Forms.TextBox _TextBox14;

        private TextBox _TextBox3;

        private TextBox _TextBox9;

        private System.Windows.Forms.ToolTip _ToolTip1;

        private Button _btnITRDetails;

        private Button _btnLTCG1;

        private System.Windows.Forms.Button _btnNext;

        private System.Windows.Forms.Button _btnPrev;

        private System.Windows.Forms.Button _btnRecal87A;

        private Button _btnSal171;

        private Button _btnSal172;

        private Button _btnSal173;

        /// <summary>
        /// The combo boxes in this group hold the form's drop-down selections, and the handlers in
        /// this part read none of them.
        /// </summary>
        private ComboBox _cbo80DDBDiseaseName;

        private global::System.Windows.Forms.ComboBox _cboDiposited1Crore;

        private global::System.Windows.Forms.ComboBox _cboDirector;

        private global::System.Windows.Forms.ComboBox _cboElectric;

        private ComboBox _cboITRDueDate;

        private System.Windows.Forms.ComboBox _cboITRUAssyr;

        private System.Windows.Forms.ComboBox _cboITRUField139;

        private System.Windows.Forms.ComboBox _cboITRUITRType;

        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;

        private System.Windows.Forms.ComboBox _cboITRUTaxcredit;

        private System.Windows.Forms.ComboBox _cboITRUfill139;

        private System.Windows.Forms.ComboBox _cboITRUpdatingInc;

        private ComboBox _cboNonResJuri;

        private global::System.Windows.Forms.ComboBox _cboParentsSeniorCitizenFlag;

        private global::System.Windows.Forms.ComboBox _cboRep;

        private ComboBox _cboReturnType;

        private global::System.Windows.Forms.ComboBox _cboSeniorCitizenFlag;

        private global::System.Windows.Forms.ComboBox _cboSevenProvo;

        private ComboBox _cboState;

        private ComboBox _cboTR;

        private global::System.Windows.Forms.ComboBox _cboTravelExpenses;

        private global::System.Windows.Forms.ComboBox _cboUnlisted;

        private CheckBox _chkEditGCSetoff;

        private CheckBox _chkPDF;

        private CheckBox _chkprintdate;

        private GroupBox _grbITRDetails;

        private GroupBox _grbSal171;

        private GroupBox _grbSal172;

        private GroupBox _grbSal173;

        private Label _lbl80EEA;

        private System.Windows.Forms.Label _lblDITLogin;

        /// <summary>
        /// The two masked text boxes are declared with the MaskedTextBox type, so reading their
        /// Text returns the value as formatted by the box's mask.
        /// </summary>
        private System.Windows.Forms.MaskedTextBox _mskITRUDate;

        private System.Windows.Forms.MaskedTextBox _mskITRUpan;

        private System.Windows.Forms.PictureBox _piclocknewregime;

        private Panel _pnlLTCG1;

        /// <summary>
        /// Each grid comes as a pair: an FpSpread and the SheetView whose name adds _Sheet1. Cells
        /// are read and written through the sheet. The MouseDown handlers store the FpSpread itself
        /// in TPITRMod1.activeSpread, and FillScheduleTDS wraps it in a SpreadView.
        /// </summary>
        private FpSpread _spr80CDetails;

        private SheetView _spr80CDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80DD;

        private FarPoint.Win.Spread.SheetView _spr80DD_Sheet1;

        private FpSpread _spr80DHealthIns1a;

        private SheetView _spr80DHealthIns1a_Sheet1;

        private FpSpread _spr80DHealthIns1b;

        private SheetView _spr80DHealthIns1b_Sheet1;

        private FpSpread _spr80DHealthIns2a;

        private SheetView _spr80DHealthIns2a_Sheet1;

        private FpSpread _spr80DHealthIns2b;

        private SheetView _spr80DHealthIns2b_Sheet1;

        private FpSpread _spr80GA;

        private SheetView _spr80GA_Sheet1;

        private FpSpread _spr80GB;

        private SheetView _spr80GB_Sheet1;

        private FpSpread _spr80GC;

        private SheetView _spr80GC_Sheet1;

        private FpSpread _spr80GD;

        private SheetView _spr80GD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GGC;

        private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80U;

        private FarPoint.Win.Spread.SheetView _spr80U_Sheet1;

        private FpSpread _sprAdvanceTax;

        private SheetView _sprAdvanceTax_Sheet1;

        private FpSpread _sprBfCfLosses;

        private SheetView _sprBfCfLosses_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCG112A;

        private FarPoint.Win.Spread.SheetView _sprCG112A_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprCG115AD;

        private global::FarPoint.Win.Spread.SheetView _sprCG115AD_Sheet1;

        private FpSpread _sprCurrYearSetoff;

        private SheetView _sprCurrYearSetoff_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprEIagri;

        private FarPoint.Win.Spread.SheetView _sprEIagri_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprEmtDTAA;

        private FarPoint.Win.Spread.SheetView _sprEmtDTAA_Sheet1;

        private FpSpread _sprHPInterest;

        private SheetView _sprHPInterest_Sheet1;

        private FpSpread _sprHRACalculation;

        private SheetView _sprHRACalculation_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRDetails;

        private FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUReasons;

        private FarPoint.Win.Spread.SheetView _sprITRUReasons_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUReturn;

        private FarPoint.Win.Spread.SheetView _sprITRUReturn_Sheet1;

        /// <summary>
        /// The two payment grids and their sheets are declared out of pairing order. Pairs match by
        /// name, not by position in the list.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment;

        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment2;

        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment2_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment_Sheet1;

        /// <summary>
        /// The 80E, 80EE, 80EEA and 80EEB grids are listed before their sheets. Each _Sheet1 still
        /// belongs to the grid whose name it extends.
        /// </summary>
        private FpSpread _sprInt80E;

        private FpSpread _sprInt80EE;

        private FpSpread _sprInt80EEA;

        private SheetView _sprInt80EEA_Sheet1;

        private FpSpread _sprInt80EEB;

        private SheetView _sprInt80EEB_Sheet1;

        private SheetView _sprInt80EE_Sheet1;

        private SheetView _sprInt80E_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprLTCGDeduct1;

        private FarPoint.Win.Spread.SheetView _sprLTCGDeduct1_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

        private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

        private FpSpread _sprMinorIncome;

        private global::FarPoint.Win.Spread.SheetView _sprMinorIncome_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSPTISI;

        private FarPoint.Win.Spread.SheetView _sprOSPTISI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprPTI;

        private global::FarPoint.Win.Spread.SheetView _sprPTI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

        private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSal172;

        private FarPoint.Win.Spread.SheetView _sprSal172_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSal173;

        private FarPoint.Win.Spread.SheetView _sprSal173_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchAMTC;

        private global::FarPoint.Win.Spread.SheetView _sprSchAMTC_Sheet1;

        private FpSpread _sprSetoffBfLosses;

        private SheetView _sprSetoffBfLosses_Sheet1;

        private FpSpread _sprTDS16;

        private SheetView _sprTDS16_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprsal171;

        private FarPoint.Win.Spread.SheetView _sprsal171_Sheet1;

        /// <summary>
        /// Text boxes from here on hold amounts and personal details. The handlers below read many
        /// of them through Conversion.Val, so a blank box counts as 0.
        /// </summary>
        private global::System.Windows.Forms.TextBox _txt80EEAAllowable;

        private global::System.Windows.Forms.TextBox _txt80EEAAmt;

        private TextBox _txt80EEAStampValue;

        private global::System.Windows.Forms.TextBox _txt80EEBAllowable;

        private global::System.Windows.Forms.TextBox _txt80EEBAmt;

        private TextBox _txt80GG10BAAckNo;

        private TextBox _txt80GGCCash;

        private TextBox _txt80GGCOther;

        private TextBox _txt80GGCTotal;

        private TextBox _txt80GGCeligibleamt;

        private TextBox _txt80TTBAllowable;

        private TextBox _txt80TTBAmt;

        private System.Windows.Forms.TextBox _txtAMTAdj;

        private System.Windows.Forms.TextBox _txtAMTJC;

        private System.Windows.Forms.TextBox _txtAMTTotAdj;

        private System.Windows.Forms.TextBox _txtAMTTotInc;

        private TextBox _txtAcquisitionCost112A;

        private global::System.Windows.Forms.TextBox _txtAcquisitionCost115AD;

        private TextBox _txtAddress1;

        private TextBox _txtAddress2;

        private TextBox _txtAddress3;

        private TextBox _txtAddress4;

        private TextBox _txtAdvTaxPaid;

        private TextBox _txtAggregateIncome;

        private TextBox _txtAggregateLiability;

        private TextBox _txtAgriIncome;

        private TextBox _txtAmtDonationA;

        private TextBox _txtAmtDonationB;

        private TextBox _txtAmtDonationC;

        private TextBox _txtAmtDonationD;

        private TextBox _txtBalance112A;

        private global::System.Windows.Forms.TextBox _txtBalance115AD;

        private System.Windows.Forms.TextBox _txtBalanceAftSetOff;

        private System.Windows.Forms.TextBox _txtBalanceTotalIncome;

        private System.Windows.Forms.TextBox _txtBfLossesSetOff;

        private System.Windows.Forms.TextBox _txtCGIncome;

        private TextBox _txtCashDonationA;

        private TextBox _txtCashDonationB;

        private TextBox _txtCashDonationC;

        private TextBox _txtCashDonationd;

        private TextBox _txtCity;

        private TextBox _txtCostAcqWithoutIndx112A;

        private global::System.Windows.Forms.TextBox _txtCostAcqWithoutIndx115AD;

        private TextBox _txtDPIITRegNo;

        private System.Windows.Forms.TextBox _txtDeductionChapVIA;

        private TextBox _txtDeductionUs57iia;

        private TextBox _txtDeductions112A;

        private global::System.Windows.Forms.TextBox _txtDeductions115AD;

        private TextBox _txtDeemedSurcharge;

        private global::System.Windows.Forms.TextBox _txtDiposited1Crore;

        private TextBox _txtDividend22f;

        private System.Windows.Forms.TextBox _txtDividendIncome;

        private TextBox _txtDividendOthThan22e;

        private TextBox _txtEduCess;

        private global::System.Windows.Forms.TextBox _txtElectric;

        private global::System.Windows.Forms.TextBox _txtEligibleAmountOfDedn;

        private TextBox _txtEmail1;

        private TextBox _txtExpExclCnctTransfer112A;

        private global::System.Windows.Forms.TextBox _txtExpExclCnctTransfer115AD;

        private global::System.Windows.Forms.TextBox _txtFMV112A;

        private global::System.Windows.Forms.TextBox _txtFMV115AD;

        private TextBox _txtFairMktValueCapAst112A;

        private global::System.Windows.Forms.TextBox _txtFairMktValueCapAst115AD;

        private TextBox _txtFamilyPension;

        private TextBox _txtForm10CCDAckno;

        private TextBox _txtForm10CCEAckno;

        private TextBox _txtGrossAgri;

        private TextBox _txtGrossTaxLiability;

        private System.Windows.Forms.TextBox _txtGrossTotalIncome;

        private System.Windows.Forms.TextBox _txtHPIncome;

        private global::System.Windows.Forms.TextBox _txtHlthInsPremParentsSrCtzn;

        private TextBox _txtITRDetails;

        private System.Windows.Forms.TextBox _txtITRU140B;

        private System.Windows.Forms.TextBox _txtITRU140B2;

        private System.Windows.Forms.TextBox _txtITRUAck;

        private System.Windows.Forms.TextBox _txtITRUAdhaarId;

        private System.Windows.Forms.TextBox _txtITRUAdhaarNo;

        private System.Windows.Forms.TextBox _txtITRUAssesseeName;

        private System.Windows.Forms.TextBox _txtITRURelifamt;

        private TextBox _txtIncSplRate;

        private System.Windows.Forms.TextBox _txtIncomePat;

        private TextBox _txtInt234A;

        private TextBox _txtInt234B;

        private TextBox _txtInt234C;

        private TextBox _txtInterestExmptIncome;

        private TextBox _txtInterestIncome;

        private System.Windows.Forms.TextBox _txtLTCG;

        private System.Windows.Forms.TextBox _txtLTCG10Per;

        private TextBox _txtLTCG125Per;

        private System.Windows.Forms.TextBox _txtLTCG20Per;

        private TextBox _txtLTCGBeforelowerB1B2112A;

        private global::System.Windows.Forms.TextBox _txtLTCGBeforelowerB1B2115AD;

        private TextBox _txtLossesOfCrYear;

        private System.Windows.Forms.TextBox _txtLossesOfCurrentYear;

        private global::System.Windows.Forms.TextBox _txtMedicalExpParentsSrCtzn;

        private TextBox _txtMobileNo1;

        private TextBox _txtNetTaxLiability;

        private TextBox _txtNormalRateTax;

        private global::System.Windows.Forms.TextBox _txtNoticeNumber;

        private TextBox _txtOS69D;

        private TextBox _txtOSOthers;

        private TextBox _txtOSTotSI;

        private TextBox _txtOS_SI_PassIncome;

        private TextBox _txtOthDonationA;

        private TextBox _txtOthDonationB;

        private TextBox _txtOthDonationC;

        private TextBox _txtOthDonationD;

        private TextBox _txtOtherExemptIncome;

        private TextBox _txtOtherGrossIncome;

        private TextBox _txtOtherIncome;

        private TextBox _txtPIN;

        private TextBox _txtPRANNumber;

        private TextBox _txtPanofStartUp;

        private global::System.Windows.Forms.TextBox _txtParents;

        private global::System.Windows.Forms.TextBox _txtParentsSeniorCitizen;

        private TextBox _txtPhoneNo;

        private global::System.Windows.Forms.TextBox _txtPrevHlthChckUpParentsSrCtzn;

        private TextBox _txtRaceHorseIncome;

        private TextBox _txtRebate;

        private TextBox _txtReceiptNo;

        private TextBox _txtRefund;

        private TextBox _txtRelief89;

        private TextBox _txtRelief90;

        private TextBox _txtRelief91;

        private global::System.Windows.Forms.TextBox _txtReprAadhar;

        private System.Windows.Forms.TextBox _txtSTCG15Per;

        private TextBox _txtSTCG20Per;

        private System.Windows.Forms.TextBox _txtSTCG30Per;

        private TextBox _txtSTDCode;

        private System.Windows.Forms.TextBox _txtSalIncome;

        private TextBox _txtSaleValue112A;

        private global::System.Windows.Forms.TextBox _txtSaleValue115AD;

        private System.Windows.Forms.TextBox _txtSchPTIIncome;

        private System.Windows.Forms.TextBox _txtSchPTITDS;

        private TextBox _txtSchSITotalIncome;

        private TextBox _txtSec562XII;

        private global::System.Windows.Forms.TextBox _txtSelfAndFamily;

        private global::System.Windows.Forms.TextBox _txtSelfAndFamilySeniorCitizen;

        private System.Windows.Forms.TextBox _txtSplIncome;

        private TextBox _txtSplRateTax;

        private System.Windows.Forms.TextBox _txtSurcharge25per;

        private TextBox _txtTDSPaid;

        private TextBox _txtTI115JC;

        private TextBox _txtTaxPaid115JD;

        private TextBox _txtTaxPayable;

        private TextBox _txtTaxPayableOnTotalIncome;

        /// <summary>
        /// These six totals split the 112A and 115AD figures into an overall total and two parts.
        /// The handlers in this part neither read nor write them.
        /// </summary>
        private TextBox _txtTot112A;

        private TextBox _txtTot112AAft23July;

        private TextBox _txtTot112ABef23July;

        private TextBox _txtTot115AD;

        private TextBox _txtTot115ADAft23July;

        private TextBox _txtTot115ADBef23July;

        private TextBox _txtTot80C;

        private TextBox _txtTot80E;

        private TextBox _txtTot80EE;

        private TextBox _txtTot80EEA;

        private TextBox _txtTot80EEB;

        private System.Windows.Forms.TextBox _txtTotSurcharge;

        private TextBox _txtTotal;

        private TextBox _txtTotalAdvanceTax;

        private TextBox _txtTotalAfter23July;

        private TextBox _txtTotalBefore23July;

        private TextBox _txtTotalCG;

        private TextBox _txtTotalCashDonat80G;

        private TextBox _txtTotalDeductClaim;

        private TextBox _txtTotalDeduction;

        private TextBox _txtTotalDonations;

        private TextBox _txtTotalExcessTax;

        private TextBox _txtTotalInterest;

        private TextBox _txtTotalLTCG;

        private TextBox _txtTotalLTCGImmblPrprty;

        private TextBox _txtTotalOthDonat80G;

        private TextBox _txtTotalOtherSourceIncome;

        private TextBox _txtTotalRelief;

        private System.Windows.Forms.TextBox _txtTotalSTCG;

        private TextBox _txtTotalTDS16;

        private TextBox _txtTotalTaxesPaid;

        private global::System.Windows.Forms.TextBox _txtTravelExpenses;

        private TextBox _txtWinningonlinegame;

        private TextBox _txtdeemedEducation;

        private TextBox _txtdeemedTax;

        private TextBox _txttotHPInt;


        /// <summary>
        /// Fields without an initializer start at false, zero or null. The explicit false on
        /// blnNewTaxRegime therefore gives the same starting value as the other flags.
        /// </summary>
        private bool blnLoadFormITR;
        private bool blnNewTaxRegime = false;
        private bool blnNonAck;
        /// <summary>
        /// Starts false with the other flags. Setting it has effect only where the code reads it,
        /// and it persists for the life of the form until reset.
        /// </summary>
        private bool blnRecalculate87ARebate;
        private bool blnSaveReturn;
        /// <summary>
        /// These double amounts start at 0 and keep whatever value was last assigned, because
        /// nothing here resets them.
        /// </summary>
        private double dblDTAAInc;
        private double dblDTAATax;
        private double dblDeemedSecLTCGNoAE;
        private double dblDeemedSecLTCGYesBE;
        /// <summary>
        /// The four dividend amounts are kept apart by their suffixes. Any code that needs their
        /// total has to add them itself.
        /// </summary>
        private double dblDividendIncome115A1AA;

        private double dblDividendIncome115AC1B;

        private double dblDividendIncome115ACA1A;

        private double dblDividendIncome115AD1I;

        /// <summary>
        /// Like the dividend amounts above, these start at zero. Summing them adds the same
        /// floating-point rounding noted for double values, so round the combined figure.
        /// </summary>
        private double dblLTCGBuyBackShare10;
        /// <summary>
        /// The buy-back amounts for 12.5 percent, 20 percent, 30 percent and the applicable rate
        /// are separate fields beside the 10 percent one documented above.
        /// </summary>
        private double dblLTCGBuyBackShare125;
        private double dblSTCGBuyBackShare20;
        private double dblSTCGBuyBackShare30;
        private double dblSTCGBuyBackShareApp;

        System.Data.DataTable dt1 = new System.Data.DataTable();
        /// <summary>
        /// dtAssesseeInfo is created empty when the form is constructed. Reading its Rows.Count
        /// before it is filled gives 0 rather than raising NullReferenceException.
        /// </summary>
        System.Data.DataTable dtAssesseeInfo = new System.Data.DataTable();

        /// <summary>
        /// dtTaxDetails has no initializer. Unlike the two tables above, it stays null until
        /// assigned, so reading it first needs a null check.
        /// </summary>
        System.Data.DataTable dtTaxDetails;

        short intM;

		/// <summary>
		/// The new blank row is inserted at NonEmptyRowCount, just after the last row that holds
		/// data, and any trailing blank rows move down. For example, with 3 filled rows out of 10,
		/// AddRows(3, 1) puts a blank row at index 3 and RowCount becomes 11. The other Advance
		/// handlers append at the end instead.
		/// </summary>
		private void sprPTI_Advance(object sender, AdvanceEventArgs e)
		{
			// Only a forward advance adds a row. A backward advance leaves the sheet unchanged.
			if (e.AdvanceNext == true)
			{
				sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
			}

		}
        /// <summary>
        /// These strings are null until assigned. In a + concatenation, C# treats a null string as
        /// empty.
        /// </summary>
        private string strAckDate;
        private string strAckNo;
        private string strAssessmentYear;
        private string strITRName;
        private string strVerDate;

        /// <summary>
        /// Holds the path of the e-return that was loaded.
        /// </summary>
        private string streReturnFile;
 // time 143(1) pre fill
        private string streReturnFileDefective;
        /// <summary>
        /// Holds the pre-filled return used at the time of 143(1).
        /// </summary>
        private string streReturnFileIntimation;
 // E-return LOADED
        private string streReturnFileRevised;
        /// <summary>
        /// lblDITLogin_Click copies this password into the browser form's lblPWD as it stands. If
        /// the field was never set, the label gets null rather than a stored value.
        /// </summary>
        private string strefilingPwd;
		
		/// <summary>
		/// The sender is not read, so the same total comes out whichever of the four payment boxes
		/// raised the event. Conversion.Val reads only the leading number, so "12,500" counts as
		/// 12. For example, 10000, 5000, blank and 2500 give 17500.
		/// </summary>
		private void txtAdvTaxPaid_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Total taxes paid is the sum of advance tax, TDS, TCS and self-assessment tax.
			txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtTDSPaid.Text) + Conversion.Val(txtTCSPaid.Text) + Conversion.Val(txtSATaxPaid.Text));
		}

		/// <summary>
		/// The sender is not read, so the same total results whichever box changed. For example,
		/// 5000, 2000, blank and 1000 give 8000. The fourth box is named txtCashDonationd, with a
		/// lowercase d.
		/// </summary>
		private void txtCashDonationA_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Sums the four cash-donation rows, A to D.
			txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
		}
		
		/// <summary>
		/// The section 57 total adds expenses, depreciation and the 57(iia) deduction. For example,
		/// 10000 + 4000 + 15000 gives 29000. Blank boxes count as 0.
		/// </summary>
		private void txtExpensesSec57_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtDeductionUs57iia.Text));
		}
		
		private void txtGrossAgri_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Agricultural income is clamped to 0, but the exempt-income total below uses the raw
			// gross amount, sign included.
			txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtGrossAgri.Text) < 0, 0, Conversion.Val(txtGrossAgri.Text)));

			// For example, interest 1000, other exempt 2000, DTAA 0, pass-through 500 and gross
			// agricultural -3000 give an exempt total of 500, while txtAgriIncome shows 0.
			txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtGrossAgri.Text));
		}

		private void txtGrossTaxLiability_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Gross tax payable is the larger of gross liability and deemed tax. On a tie, deemed
			// tax is used.
			if (Conversion.Val(txtGrossTaxLiability.Text) > Conversion.Val(txtdeemedTax.Text))
			{
				// The text goes through Val and back to a string, so the payable box holds the
				// number form of the text. For example, "120000.00" becomes "120000".
				txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text));
			}
			else
			{
				txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(txtdeemedTax.Text));
			}

			// Tax payable after deferral equals gross tax payable less the deferred amount. For
			// example, 120000 - 20000 gives 100000.
			txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxDeferred17.Text));

			// Net liability never goes below 0. When relief is greater than or equal to gross
			// liability, it becomes 0.
			if (Conversion.Val((Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text))) > 0)
			{
				// For example, gross liability 80000 with relief 5000 gives 75000. With relief
				// 90000 the else branch writes 0.
				txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
			}
			else
			{
				txtNetTaxLiability.Text = Conversions.ToString(0);

			}

			// Mirrors deemed tax into row 0 and gross liability into row 1, both in column 5 of
			// the AMT credit sheet.
			sprSchAMTC_Sheet1.Cells[0, 5].Value = Conversion.Val(txtdeemedTax.Text);
			// Both cells are rewritten whenever this handler runs. The deemed-tax cell therefore
			// reflects txtdeemedTax as of the last gross-liability change, not as of a later
			// change to deemed tax alone.
			sprSchAMTC_Sheet1.Cells[1, 5].Value = Conversion.Val(txtGrossTaxLiability.Text);
		}
		
		private void txtIncomeFrmOthSrc_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Positive other-source income flows into other income and clears set-off cell [0,3].
			// A loss sets other income to 0 and puts the loss, as a positive number, into that
			// cell. For example, -8000 gives 8000.
			if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0)
			{
				// For example, 25000 gives other income 25000 and an empty cell [0,3]. A zero or
				// blank box fails the > 0 test and takes the loss branch, so the cell receives a
				// number instead of being cleared.
				txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
				sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = "";
			}
			else
			{
				txtOtherIncome.Text = Conversions.ToString(0);
				sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(-Conversion.Val(txtIncomeFrmOthSrc.Text));
			}

			// Adds the special-rate income to the non-negative part of other-source income. IIf
			// evaluates both branches, and AddObject adds boxed doubles.
			txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0, 0, Conversion.Val(txtIncomeFrmOthSrc.Text))));
			// txtIncSplRate copies the special-rate total without any clamp, so a negative
			// special-rate figure passes through unchanged.
			txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));

		}

		/// <summary>
		/// Interest is the sum of 234A, 234B, 234C and 234F. For example, 1200 + 3400 + 600 + 1000
		/// gives 6200. This total is the figure both aggregate-liability handlers add to net tax.
		/// </summary>
		private void txtInt234A_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtTotalInterest.Text = Conversions.ToString(Conversion.Val(txtInt234A.Text) + Conversion.Val(txtInt234B.Text) + Conversion.Val(txtInt234C.Text) + Conversion.Val(txtInt234F.Text));
		}


		private void txtNetTaxLiability_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Aggregate liability is net tax plus total interest. For example, 50000 + 3000 gives
			// 53000. Both operand handlers recompute it.
			txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
		}
		/// <summary>
		/// For example, normal-rate tax 40000 plus special-rate tax 10000 less rebate 12500 gives
		/// 37500. A rebate larger than the tax leaves a negative figure, because there is no clamp
		/// here.
		/// </summary>
		private void txtNormalRateTax_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Tax payable equals normal-rate tax plus special-rate tax less the rebate. This runs
			// only when txtNormalRateTax changes, not when the other two fields change.
			txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(txtNormalRateTax.Text) + Conversion.Val(txtSplRateTax.Text) - Conversion.Val(txtRebate.Text));
		}
		
		/// <summary>
		/// The sender is not read, so the total is the same whichever row's box changed. For
		/// example, 3000, blank, 1500 and 500 give 5000.
		/// </summary>
		private void txtOthDonationA_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Sums the four non-cash donation rows, A to D.
			txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
		}

		/// <summary>
		/// For example, other-source income 30000 with a race-horse balance of -5000 gives
		/// race-horse income 0 and a total of 30000. A balance of 7000 gives 37000.
		/// </summary>
		private void txtOtherIncomeOthSource_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Negative race-horse balances are treated as 0, both in the display and in the sum
			// below.
			txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));

			// Other-source income is the general other-source figure plus any positive race-horse
			// balance.
			txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));

		}
		
		/// <summary>
		/// For example, tax payable 15000 less rebate 12500 gives 2500. A rebate of 12500 against
		/// tax of 12000 gives -500, because the subtraction is not clamped.
		/// </summary>
		private void txtRebate87A_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Only the rebate-adjusted figure is refreshed here. Gross liability is not recomputed
			// until tax payable changes again.
			txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
		}

		/// <summary>
		/// For example, receipts 200000, section 57 deduction 50000, 58 amount 10000 and 59 amount
		/// 0 give a balance of 160000.
		/// </summary>
		private void txtReceiptRaceHorse_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Receipts less the section 57 deduction, plus the 58 and 59 amounts. The signs follow
			// the code exactly.
			txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
		}

		/// <summary>
		/// Total relief adds sections 89, 90 and 91. For example, 5000 + 3000 + blank gives 8000.
		/// txtTotalRelief_TextChanged subtracts this total from gross liability.
		/// </summary>
		private void txtRelief89_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtTotalRelief.Text = Conversions.ToString(Conversion.Val(txtRelief89.Text) + Conversion.Val(txtRelief90.Text) + Conversion.Val(txtRelief91.Text));
		}
		
		private void txtTaxInc17_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Setting its own Text inside its TextChanged raises the event again. The value
			// matches on the second pass, so it stops there.
			txtTaxInc17.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxDeferred17.Text));
		}

		private void txtTaxPayableOnTotalIncome_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Subtracts the 87A rebate first, then builds gross liability from that result plus
			// surcharge and cess. Assigning txtTaxPybleOnRebate first makes the second line read
			// the new value.
			txtTaxPybleOnRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableOnTotalIncome.Text) - Conversion.Val(txtRebate87A.Text));
			// For example, tax payable 50000, rebate 0, surcharge 5000 and cess 2200 give gross
			// liability 57200. txtGrossTaxLiability_TextChanged then turns that value into gross
			// tax payable, net liability and the AMT sheet cells.
			txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
		}


		private void txtTotalInterest_TextChanged(System.Object sender, System.EventArgs e)
		{
			// The two clamping handlers never write a net liability below 0. When they set it,
			// aggregate liability is therefore at least the interest total.
			txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(txtNetTaxLiability.Text) + Conversion.Val(txtTotalInterest.Text));
		}

		private void txtTotalRelief_TextChanged(System.Object sender, System.EventArgs e)
		{
			// Same clamp to 0 as in the gross-liability handler. Either input changing keeps net
			// liability current.
			if (Conversion.Val((Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text))) > 0)
			{
				// For example, gross liability 80000 and total relief 8000 give net liability
				// 72000. Equal values give 0.
				txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
			}
			else
			{
				txtNetTaxLiability.Text = Conversions.ToString(0);
			}
		}

		/// <summary>
		/// Fills the advance/self-assessment tax sheet and the 26QB, 16A and TCS sheets for the
		/// assessee and assessment year held in TPITRMod1. Rows are written from index 0 onward, so
		/// existing cells in that range are overwritten but are not cleared first.
		/// </summary>
		private void FillScheduleTDS()
		{
			// Each of the three TDS/TCS sheets has its own row counter, so rows are packed from 0
			// on each sheet whichever sheet the earlier records went to. For example, records TCS,
			// 16A, TCS give TCS rows 0 and 1 and 16A row 0.
			int intRow26Q = 0, intRow16A = 0, intRowTCS = 0;
			// The assessee number and year are taken from TPITRMod1 and written into the SQL text.
			// The text is kept in the shared TPITRMod1.strsql, which this method overwrites four
			// times.
			TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			int intRow, intTry;
			// Connect.GetTable runs the query and returns the rows as a DataTable, which this
			// method reads by column name.
			DataTable rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			// intRow is shared by the three payment queries. Self-assessment rows from
			// TaxPaidbeforeSelfAssessment and SATax are appended after the advance tax rows
			// instead of overwriting them.
			intRow = 0;
			// With no rows, loopTo is -1 and the loop body does not run. The first payment query
			// then adds nothing, and intRow stays 0 for the next one.
			var loopTo = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo; intTry++)
			{
				// intRow rises by at most one per record, so growing the sheet by one row before
				// each write is enough to keep the index in range.
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				// Only challans with a positive amount are written and counted. The sheet may
				// still have grown by a row above for a challan that is skipped here.
				if (Conversion.Val(rsTDSDetails.Rows[intTry]["ChallanAmount"].ToString()) > 0d)
				{
					// Columns 0 to 4 hold the payment kind, BSR code, date, challan number and
					// amount. If the date column holds a DateTime, ToString formats it by the
					// current culture.
					sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "Advance Tax";
					sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["ChallanDate"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanNo"].ToString();
					// The amount goes into Value as a number, not into Text, so the sheet's change
					// handler can read it as a double.
					sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["ChallanAmount"].ToString());
					intRow += 1;
				}
			}
			// TaxPaidbeforeSelfAssessment records go below the advance-tax rows. They use
			// DateOfPayment, ChallanSrNo and Amount in place of the advance-tax column names.
			TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " AND AY = '" + TPITRMod1.strAY + "' ;";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			var loopTo1 = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo1; intTry++)
			{
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				// Unlike advance tax, self-assessment rows are written even when the amount is
				// zero or blank. For example, two advance challans followed by one zero-amount SA
				// record fill rows 0 to 2.
				sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["Amount"].ToString());
				intRow += 1;
			}
			// SATax uses the same columns as the previous table and the same "SA Tax" label, so
			// its rows cannot be told apart from those on the sheet.
			TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			var loopTo2 = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo2; intTry++)
			{
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["Amount"].ToString());
				intRow += 1;
			}
			// Raises the sheet's change handler by hand, as if cell 0,0 had been edited. Whatever
			// that handler derives from the grid is then refreshed once, after the bulk fill,
			// because filling cells in code does not pass through it.
			sprAdvanceTax_Change(new object(), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
			// Each TDSDetails record goes to exactly one of three sheets. A record whose TDSTCS is
			// "TCS" goes to the TCS sheet. A record that matches the property or rent tests below
			// goes to 26QB. Every other record goes to 16A.
			TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			// The loop below would already skip an empty table, so this check changes nothing when
			// there are no rows.
			if (rsTDSDetails.Rows.Count > 0)
			{
				var loopTo3 = rsTDSDetails.Rows.Count - 1;
				for (intTry = 0; intTry <= loopTo3; intTry++)
				{
					// All three sheets are grown on every pass, not just the one that receives the
					// row. This keeps each sheet's RowCount above its own counter, so the write
					// below never indexes past the end.
					if (intRow26Q >= sprTDS26QB_Sheet1.RowCount)
					{
						sprTDS26QB_Sheet1.RowCount += 1;
					}
					if (intRow16A >= sprTDS16A_Sheet1.RowCount)
					{
						sprTDS16A_Sheet1.RowCount += 1;
					}
					if (intRowTCS >= sprTCS_Sheet1.RowCount)
					{
						sprTCS_Sheet1.RowCount += 1;
					}
					// The comparison is ordinal and case-sensitive, and the value is not trimmed.
					// Only an exact "TCS" goes to the TCS sheet.
					if (Operators.CompareString(rsTDSDetails.Rows[intTry]["TDSTCS"].ToString(), "TCS", false) == 0)
					{
						// A non-blank TDSFor marks the entry as belonging to another PAN. The
						// amounts then go to columns 6 and 8 instead of the self columns 5 and 7.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							// An other-PAN TCS row leaves columns 5, 7 and 9 unwritten. Those
							// cells keep whatever the sheet already held at this row.
							sprTCS_Sheet1.Cells[intRowTCS, 0].Text = "O - Other PAN";
							sprTCS_Sheet1.Cells[intRowTCS, 1].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 2].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							// Conversion.Val reads the leading number of the text and gives 0 for
							// empty or non-numeric text. A null field therefore shows as "0"
							// rather than raising.
							sprTCS_Sheet1.Cells[intRowTCS, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));

							sprTCS_Sheet1.Cells[intRowTCS, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString()));

						}
						else
						{
							// A self TCS row writes SpousePAN into column 9 without checking
							// TDSSpouse. Columns 2, 6 and 8 are left as they were.
							sprTCS_Sheet1.Cells[intRowTCS, 0].Text = "S - Self";
							sprTCS_Sheet1.Cells[intRowTCS, 1].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 5].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 9].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString()));

						}
						// The year and brought-forward amount are filled only for a positive
						// brought-forward value. On the 16A sheet the test is non-zero, so a
						// negative value is shown there.
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) > 0d)
						{
							// The year is passed through Val here, so only its leading digits are
							// kept. On the 26QB and 16A sheets, DeductedYear is copied as raw text
							// instead.
							sprTCS_Sheet1.Cells[intRowTCS, 3].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["DeductedYear"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 4].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						// The TCS counter advances only for TCS records. Records sent to the other
						// sheets leave the TCS rows in place.
						intRowTCS += 1;
					}
					else if ((Operators.CompareString(rsTDSDetails.Rows[intTry]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0) | (Operators.CompareString(rsTDSDetails.Rows[intTry]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0) | (TPITRMod1.CheckPAN(rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString()) == false))
					{
						// A non-TCS record reaches the 26QB sheet when its description is one of
						// the two section texts, or when TPITRMod1.CheckPAN returns false for its
						// DeductorTAN. The | operator evaluates all three tests, so CheckPAN runs
						// even when a description already matched.
						sprTDS26QB_Sheet1.Cells[intRow26Q, 3].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
						// A brought-forward amount of zero or less leaves columns 5 and 6
						// untouched for this row.
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) > 0d)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 5].Text = rsTDSDetails.Rows[intTry]["DeductedYear"].ToString();
							sprTDS26QB_Sheet1.Cells[intRow26Q, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						// The en dash is tested before the plain hyphen, and only the text before
						// the first dash is kept. For example, "194C – Contractors" and "194C -
						// Contractors" both give "194C". Text with no dash is stored trimmed.
						if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("–"))
						{
							// Split('–') cuts at every en dash, and [0] keeps only the part before
							// the first one. For example, "194IA – Sale – land" gives "194IA".
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('–')[0].Trim();
						}
						else if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("-"))
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('-')[0].Trim();
						}
						else
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Trim();
						}
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							// For an other-PAN 26QB row, the other PAN goes to column 1 and
							// DeductorTAN goes to column 3.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 0].Text = "O - Other PAN";
							sprTDS26QB_Sheet1.Cells[intRow26Q, 1].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							// On the other-PAN branch AmountClaimed fills both columns 9 and 10.
							// TaxDeducted is not written at all.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							// OthIncome fills column 8 only on the other-PAN branch. Self rows
							// leave column 8 as it was.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["OthIncome"].ToString()));
							// AmountPaid goes to column 14 on both branches, passed through Val,
							// so a blank value becomes 0.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 14].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr = rsTDSDetails.Rows[intTry]["Description"].ToString();
							// A Description that matches no case leaves column 15 empty. The two
							// section-named descriptions are mapped to the same heads as "from
							// House Property" and "from Capital Gain".
							switch (switchExpr)
							{
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "EI";
										break;
									}
							}
							// AmountCarryfd is copied as raw text here, without Val. An empty
							// field stays empty instead of becoming 0.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 16].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						else
						{
							// A self 26QB row writes TaxDeducted to column 7 and AmountClaimed to
							// column 10. Columns 1, 8 and 9 keep whatever the sheet already held
							// at this row.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 0].Text = "S - Self";
							sprTDS26QB_Sheet1.Cells[intRow26Q, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 14].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr1 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr1)
							{
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "EI";
										break;
									}
							}
							sprTDS26QB_Sheet1.Cells[intRow26Q, 16].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						// The spouse columns are filled only when TDSSpouse trims to exactly
						// "Yes", compared case-sensitively.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							// The spouse income and amount pass through Val, while the spouse PAN
							// in column 13 is copied as raw text.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 11].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseInc"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 12].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseAmount"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 13].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
						}
						// intRow26Q advances once per record placed on this sheet, so the next
						// 26QB record takes the following row.
						intRow26Q += 1;
					}
					else
					{
						// On the 16A sheet the columns start one lower than on 26QB:
						// brought-forward year 4, amount 5, tax deducted 6, head 14, carried
						// forward 15, section 16.
						sprTDS16A_Sheet1.Cells[intRow16A, 3].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) != 0d)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 4].Text = rsTDSDetails.Rows[intTry]["DeductedYear"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 5].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						// Same split as on the 26QB sheet, except here the section goes to column
						// 16 instead of column 17.
						if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("–"))
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('–')[0].Trim();
						}
						else if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("-"))
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('-')[0].Trim();
						}
						else
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Trim();
						}
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							// Column 12 receives OthPAN here. The spouse block below writes
							// SpousePAN into the same column, so for an other-PAN row with
							// TDSSpouse "Yes" the spouse PAN is what remains.
							sprTDS16A_Sheet1.Cells[intRow16A, 0].Text = "O - Other PAN";
							sprTDS16A_Sheet1.Cells[intRow16A, 1].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["OthIncome"].ToString()));
							//Pan
							sprTDS16A_Sheet1.Cells[intRow16A, 12].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							// AmountPaid fills column 13 on both 16A branches, passed through Val.
							sprTDS16A_Sheet1.Cells[intRow16A, 13].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr2 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							// The 16A mapping has one extra case: 194N entries are tagged "NA"
							// because they carry no income head.
							switch (switchExpr2)
							{
								case "TDS Deducted u/s 194N":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "NA";
										break;
									}
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "EI";
										break;
									}
							}
							sprTDS16A_Sheet1.Cells[intRow16A, 15].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						else
						{
							// A self 16A row writes TaxDeducted to column 6 and AmountClaimed to
							// column 9. Columns 1, 7, 8 and 12 keep their earlier contents unless
							// the spouse block writes column 12.
							sprTDS16A_Sheet1.Cells[intRow16A, 0].Text = "S - Self";
							sprTDS16A_Sheet1.Cells[intRow16A, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 13].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr3 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr3)
							{
								case "TDS Deducted u/s 194N":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "NA";
										break;
									}
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "EI";
										break;
									}
							}
							sprTDS16A_Sheet1.Cells[intRow16A, 15].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						// The test is the same as on 26QB, but the spouse figures land in columns
						// 10 to 12, one lower than there.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseInc"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 11].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseAmount"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 12].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
						}
						// intRow16A advances once per record placed on this sheet.
						intRow16A += 1;
					}
				}

			}
			// This releases only the last table fetched. The earlier tables were replaced by
			// reassignment.
			rsTDSDetails.Dispose();
			// The three TDS/TCS sheets are refreshed only after all rows are placed, so each
			// handler sees the complete sheet.
			sprTDS26QB_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
			// These handlers run with row and column 0 whatever rows were filled. Any totals they
			// derive are recomputed from the whole sheet, not from one edited cell.
			sprTDS16A_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
			sprTCS_Change(new object(), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
		}
		/// <summary>
		/// The cursor is reset to Default only when WordPopulation returns without throwing. On the
		/// error path it stays as it was, and the exception is logged and reported instead.
		/// </summary>
		private void PicPreview_Click(object sender, EventArgs e)
		{
			ProjectData.ClearProjectError();
			try
			{
				this.WordPopulation();
				this.Cursor = Cursors.Default;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				// LogError takes the name by ref, so it has to be a local variable rather than a
				// string literal. The logged text names the function as written here.
				string StrFunName = "frmITR3 - PicPreview_Click";
				ClsError.LogError(ref StrFunName);
				// SetProjectError above records the exception in the Visual Basic Err object,
				// which the logging and reporting calls can read. ClearProjectError then resets
				// Err so later code does not see this error.
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}

        /// <summary>
        /// This fills labels on the shared frmWebBrowser instance from this form. The PAN is used
        /// as the user id, and lblITR is set to "1". If the browser form is already open, its
        /// labels are overwritten with the current assessee's details.
        /// </summary>
        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(1);
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
            // Trim removes only outer spaces. With first name "First", a blank middle name and
            // last name "Last", the result is "First  Last", with two spaces inside.
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            // Show does nothing visible on a form that is already open. BringToFront then lifts it
            // above this form either way.
            ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
            ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

		/// <summary>
		/// The grid under the mouse is stored in the shared TPITRMod1.activeSpread. The last grid
		/// clicked stays stored until another MouseDown replaces it.
		/// </summary>
		private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprBankForeign;
		}

		/// <summary>
		/// RowCount++ adds one row in an unchecked context, the same effect as += 1 in the
		/// neighbouring handlers.
		/// </summary>
		private void sprCGDeduction115F_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction115F_Sheet1.RowCount++;
			}
		}

		/// <summary>
		/// A forward advance off the last cell gives the 54B grid one more empty row at the end.
		/// </summary>
		private void sprCGDeduction54B_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54B_Sheet1.RowCount += 1;
			}
		}

        /// <summary>
        /// NonEmptyRowCount counts up to the last row that holds data, so blank rows in between add
        /// 0. For example, 50000 in row 0, nothing in row 1 and 20000 in row 2 give 70000.
        /// </summary>
        private void sprCGDeduction54B_Change(object sender, ChangeEventArgs e)
        {
            // Starting from "" means an empty sheet leaves the box blank rather than showing "0".
            // sprPTI_Change starts from "0" instead.
            txtTotalDeduction54B.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54B.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54B_Sheet1.Cells[acrdRow, 4].Value)));
        }

		private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54EC_Sheet1.RowCount += 1;
			}
		}

        /// <summary>
        /// The 54EC total reads column 3, while the 54 and 54B totals read column 4.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            int row = 0;
            var loopTo = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
            for (row = 0; row <= loopTo; row++)
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[row, 3].Value));
        }

		/// <summary>
		/// A forward advance off the last cell gives the 54F grid one more empty row.
		/// </summary>
		private void sprCGDeduction54F_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54F_Sheet1.RowCount += 1;
			}
		}

		/// <summary>
		/// A forward advance off the last cell gives the 54 grid one more empty row.
		/// </summary>
		private void sprCGDeduction54_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54_Sheet1.RowCount += 1;
			}
		}

		private void sprCGDeduction54_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Starting from "" is fine because Val reads an empty string as 0.
			txtTotalDeduction54.Text = "";
			// With an empty sheet, lastRow is -1 and the loop does not run, so the box stays
			// blank.
			for (int x54 = 0, lastRow = checked(sprCGDeduction54_Sheet1.NonEmptyRowCount - 1); x54 <= lastRow; x54 = checked(x54 + 1))
			{
				txtTotalDeduction54.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54.Text) + Conversion.Val(sprCGDeduction54_Sheet1.Cells[x54, 4].Value));
			}
		}

		/// <summary>
		/// The other-sources grid becomes TPITRMod1.activeSpread as soon as the mouse is pressed on
		/// it.
		/// </summary>
		private void sprOS2_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOS2;
		}

        /// <summary>
        /// Moving forward past the current cell adds one row, so entry can continue without a fixed
        /// row limit.
        /// </summary>
        private void sprOtherAllowanceDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet = this.sprOtherAllowanceDetails_Sheet1;
                // The checked addition raises OverflowException only when RowCount is already
                // int.MaxValue.
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        /// <summary>
        /// The allowance total sums column 1 over the rows up to the last one with data, starting
        /// from a blank box.
        /// </summary>
        private void sprOtherAllowanceDetails_Change(object sender, ChangeEventArgs e)
        {
            txtTotalOtherAllowance.Text = "";
            {
                var withBlock = this.sprOtherAllowanceDetails_Sheet1;
                // ToShort throws OverflowException if the sheet has more than 32767 filled rows.
                short loopTo = Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(withBlock.NonEmptyRowCount - 1);
                for (short intRow = 0, loopTo1 = loopTo; intRow <= loopTo1; intRow++)
                    txtTotalOtherAllowance.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTotalOtherAllowance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 1].Value)));
            }
        }

        /// <summary>
        /// Pressing the mouse on the allowance grid makes it TPITRMod1.activeSpread.
        /// </summary>
        private void sprOtherAllowanceDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprOtherAllowanceDetails;
        }

		/// <summary>
		/// The checked block adds one row on a forward advance and raises OverflowException only at
		/// int.MaxValue.
		/// </summary>
		private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprOtherExemptDetails_Sheet1.RowCount += 1; }
			}
		}

		/// <summary>
		/// The exempt total sums column 2 into txtOtherExemptIncome. txtGrossAgri_TextChanged reads
		/// that box for the exempt-income schedule total.
		/// </summary>
		private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOtherExemptIncome.Text = "";
			// The checked cast throws OverflowException when NonEmptyRowCount is above 32768. An
			// empty sheet gives -1, so the loop exits at once.
			short num = checked((short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1));
			short num2 = 0;
			while (true)
			{
				short num3 = num2;
				short num4 = num;
				if (num3 > num4)
				{
					break;
				}
				txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherExemptDetails_Sheet1.Cells[(int)num2, 2].Value)));
				unchecked
				{
					num2 = (short)(num2 + 1);
				}
			}
		}

        /// <summary>
        /// The three totals are reset to "0" first, so an empty sheet shows zeros rather than
        /// blanks.
        /// </summary>
        private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchPTIIncome.Text = Conversions.ToString(0);
            txtSchPTITDS.Text = Conversions.ToString(0);
            txtExemptPass.Text = Conversions.ToString(0);
            short row = 0;
            var loopTo = (short)(sprPTI_Sheet1.NonEmptyRowCount - 1);
            for (row = 0; row <= loopTo; row = (short)(row + 1))
            {
                // Column 7 is derived for each row as column 5 less column 6, and stored before
                // being summed. For example, 100000 less 20000 gives 80000.
                sprPTI_Sheet1.Cells[row, 7].Value = Conversion.Val(sprPTI_Sheet1.Cells[row, 5].Value) - Conversion.Val(sprPTI_Sheet1.Cells[row, 6].Value);
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(sprPTI_Sheet1.Cells[row, 7].Value));
                // TDS is summed from column 8 for every row, whichever income type column 3 names.
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(sprPTI_Sheet1.Cells[row, 8].Value));
                // Only rows whose column 3 text equals one of the three names exactly,
                // case-sensitively, add their column 7 amount to txtExemptPass. The | operator
                // evaluates all three comparisons.
                if (Operators.CompareString(sprPTI_Sheet1.Cells[row, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[row, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[row, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
                {
                    txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(sprPTI_Sheet1.Cells[row, 7].Value));
                }
            }
        }

		/// <summary>
		/// Pressing the mouse on the pass-through grid makes it TPITRMod1.activeSpread.
		/// </summary>
		private void sprPTI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprPTI;
		}

		private void sprTDS16A_EditChange(object sender, EditorNotifyEventArgs e)
		{
			// The same rule as the 26QB grid, but with columns one lower: 8 minus 9, or 5 plus 6
			// minus 9, written to column 15.
			if (Operators.CompareString(this.sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
			{
				// For example, an other-PAN row with 5000 in column 8 and 3000 in column 9 gives
				// 2000 in column 15.
				this.sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[e.Row, 8].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
			}
			else
			{
				// For example, a self row with 1000 in column 5, 4000 in column 6 and 3000 in
				// column 9 gives 2000. FillScheduleTDS writes column 15 as raw text, and this
				// handler replaces it with a number when the row is edited.
				this.sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[e.Row, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[e.Row, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
			}
		}
		private void txtSurcharge25per_TextChanged(object sender, EventArgs e)
		{
			// Total surcharge adds the 25 percent box and txtSurcharge. For example, 4000 + 1000
			// gives 5000. txtTaxPayableOnTotalIncome_TextChanged reads txtTotSurcharge when it
			// builds gross liability.
			this.txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(this.txtSurcharge25per.Text) + Conversion.Val(this.txtSurcharge.Text));
		}
    }
}
