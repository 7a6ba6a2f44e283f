/*
 * Holds the state of a Windows Forms form: references to its controls, and a block of plain
 * working values at the end. The controls are panels, a tab control with tab pages, labels, text
 * boxes, masked text boxes, combo boxes, check boxes, buttons, picture boxes, link labels, group
 * boxes, a tooltip, a context menu with its items, and FarPoint Spread grids each declared next to
 * a SheetView of matching name. Many controls sit in a private field exposed through an internal
 * property whose getter and setter only read and write that field. The rest are private fields
 * with no property, so only code inside the class can reach them. The closing fields start at C#
 * defaults: null for strings and DataTables, 0 for numbers and false for flags, except that three
 * flags are also set to false explicitly.
 */
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Declared with no initializer, so it is null until something assigns a container. Any
        /// code that disposes or enumerates it has to allow for that null.
        /// </summary>
        private System.ComponentModel.IContainer components;

        private Panel _Panel3;
        /// <summary>
        /// Template for every wrapper property that follows: the getter returns the backing field
        /// and the setter stores the value as given. The setter does no null check and attaches no
        /// handler, so after Panel3 = otherPanel, both the property and _Panel3 point at
        /// otherPanel. The old panel stays wherever it was placed, and any event wiring stays on
        /// the old object. Because the property is internal, code anywhere in the same assembly can
        /// replace the reference.
        /// </summary>
        internal Panel Panel3
        {
            get { return _Panel3; }
            set { _Panel3 = value; }
        }

        /// <summary>
        /// Kept only as a private field with no wrapper, so code outside this class cannot reach
        /// the tab control. The TabPage fields below are separate references; a tab page shows only
        /// after it is added to a TabControl's TabPages collection, and nothing in these
        /// declarations does that.
        /// </summary>
        private TabControl _TabControl1;

        private TabPage _TabPage2;
        internal TabPage TabPage2
        {
            get { return _TabPage2; }
            set { _TabPage2 = value; }
        }

        /// <summary>
        /// Both paging buttons are private fields with no wrapper. A Button raises Click on a mouse
        /// click and also on Enter or Space while it has focus, so a handler attached here runs for
        /// keyboard use too.
        /// </summary>
        private Button _btnPrev;

        private Button _btnNext;

        private Panel _Panel1;
        internal Panel Panel1
        {
            get { return _Panel1; }
            set { _Panel1 = value; }
        }

        private TabPage _TabPage3;
        internal TabPage TabPage3
        {
            get { return _TabPage3; }
            set { _TabPage3 = value; }
        }

        /// <summary>
        /// Unlike most tab pages in this class, _TabPage4 (and _TabPage7 below) have no internal
        /// property, so only code inside the class can reach them.
        /// </summary>
        private TabPage _TabPage4;

        private TabPage _TabPage5;
        internal TabPage TabPage5
        {
            get { return _TabPage5; }
            set { _TabPage5 = value; }
        }

        private TabPage _TabPage6;
        internal TabPage TabPage6
        {
            get { return _TabPage6; }
            set { _TabPage6 = value; }
        }

        private TabPage _TabPage7;

        private TabPage _TabPage8;
        internal TabPage TabPage8
        {
            get { return _TabPage8; }
            set { _TabPage8 = value; }
        }

        private TabPage _TabPage9;
        internal TabPage TabPage9
        {
            get { return _TabPage9; }
            set { _TabPage9 = value; }
        }

        private TabPage _TabPage10;
        internal TabPage TabPage10
        {
            get { return _TabPage10; }
            set { _TabPage10 = value; }
        }

        private TabPage _TabPage11;
        internal TabPage TabPage11
        {
            get { return _TabPage11; }
            set { _TabPage11 = value; }
        }

        private TabPage _TabPage12;
        internal TabPage TabPage12
        {
            get { return _TabPage12; }
            set { _TabPage12 = value; }
        }

        private TabPage _TabPage13;
        internal TabPage TabPage13
        {
            get { return _TabPage13; }
            set { _TabPage13 = value; }
        }

        private TabPage _TabPage14;
        internal TabPage TabPage14
        {
            get { return _TabPage14; }
            set { _TabPage14 = value; }
        }

        /// <summary>
        /// A ToolTip is a component, not a control: it never appears in a Controls collection. One
        /// instance can hold separate text for many controls through SetToolTip, keyed by the
        /// control.
        /// </summary>
        private ToolTip _ToolTip1;

        /// <summary>
        /// The label fields run out of numeric order. Field order in a class has no effect on
        /// layout, z-order or tab order; those come from properties and Controls collections set at
        /// run time.
        /// </summary>
        private Label _Label50;
        internal Label Label50
        {
            get { return _Label50; }
            set { _Label50 = value; }
        }

        private Label _Label48;
        internal Label Label48
        {
            get { return _Label48; }
            set { _Label48 = value; }
        }

        private Label _Label47;
        internal Label Label47
        {
            get { return _Label47; }
            set { _Label47 = value; }
        }

        private Label _Label45;
        internal Label Label45
        {
            get { return _Label45; }
            set { _Label45 = value; }
        }

        private Label _Label44;
        internal Label Label44
        {
            get { return _Label44; }
            set { _Label44 = value; }
        }

        private Label _Label43;
        internal Label Label43
        {
            get { return _Label43; }
            set { _Label43 = value; }
        }

        private Label _Label42;
        internal Label Label42
        {
            get { return _Label42; }
            set { _Label42 = value; }
        }

        private Label _Label41;
        internal Label Label41
        {
            get { return _Label41; }
            set { _Label41 = value; }
        }

        private Label _Label40;
        internal Label Label40
        {
            get { return _Label40; }
            set { _Label40 = value; }
        }

        private Label _Label39;
        internal Label Label39
        {
            get { return _Label39; }
            set { _Label39 = value; }
        }

        private Label _Label38;
        internal Label Label38
        {
            get { return _Label38; }
            set { _Label38 = value; }
        }

        private Label _Label37;
        internal Label Label37
        {
            get { return _Label37; }
            set { _Label37 = value; }
        }

        private Label _Label36;
        internal Label Label36
        {
            get { return _Label36; }
            set { _Label36 = value; }
        }

        private Label _Label35;
        internal Label Label35
        {
            get { return _Label35; }
            set { _Label35 = value; }
        }

        private Label _Label60;
        internal Label Label60
        {
            get { return _Label60; }
            set { _Label60 = value; }
        }

        private Label _Label59;
        internal Label Label59
        {
            get { return _Label59; }
            set { _Label59 = value; }
        }

        private Label _Label58;
        internal Label Label58
        {
            get { return _Label58; }
            set { _Label58 = value; }
        }

        private Label _Label57;
        internal Label Label57
        {
            get { return _Label57; }
            set { _Label57 = value; }
        }

        private Label _Label56;
        internal Label Label56
        {
            get { return _Label56; }
            set { _Label56 = value; }
        }

        private Label _Label55;
        internal Label Label55
        {
            get { return _Label55; }
            set { _Label55 = value; }
        }

        private Label _Label54;
        internal Label Label54
        {
            get { return _Label54; }
            set { _Label54 = value; }
        }

        private Label _Label52;
        internal Label Label52
        {
            get { return _Label52; }
            set { _Label52 = value; }
        }

        private Label _Label51;
        internal Label Label51
        {
            get { return _Label51; }
            set { _Label51 = value; }
        }

        private Label _Label61;
        internal Label Label61
        {
            get { return _Label61; }
            set { _Label61 = value; }
        }

        /// <summary>
        /// Start of a run of text boxes held only as private fields. TextBox.Text is always a
        /// string, so any amount read from these must be parsed. double.Parse throws on text that
        /// is not a number, while double.TryParse returns false and sets its out value to 0.
        /// </summary>
        private TextBox _txtCGIncome;

        private TextBox _txtLTCG;

        private TextBox _txtLTCGSpecialRateDTAA;

        private TextBox _txtTotalSTCG;

        private TextBox _txtSTCG30Per;

        private TextBox _txtHPIncome;

        private TextBox _txtSalIncome;

        private TextBox _txtBalanceTotalIncome;

        private TextBox _txtDeductionChapVIA;

        private TextBox _txtSplIncome;

        private TextBox _txtGrossTotalIncome;

        private TextBox _txtBfLossesSetOff;

        private TextBox _txtBalanceAftSetOff;

        private TextBox _txtLossesOfCurrentYear;

        private TextBox _txtTotalOtherSourceIncome;

        private TextBox _txtRaceHorseIncome;

        private TextBox _txtIncSplRate;

        private TextBox _txtOtherIncome;

        /// <summary>
        /// Exposed through a plain wrapper, unlike the private text boxes around it, so other
        /// classes in the assembly can read or replace it.
        /// </summary>
        private TextBox _txtAggregateIncome;
        internal TextBox txtAggregateIncome
        {
            get { return _txtAggregateIncome; }
            set { _txtAggregateIncome = value; }
        }

        private TextBox _txtAgriIncome;

        private TextBox _txtSchSITotalIncome;

        private Label _Label95;
        internal Label Label95
        {
            get { return _Label95; }
            set { _Label95 = value; }
        }

        private Label _Label94;
        internal Label Label94
        {
            get { return _Label94; }
            set { _Label94 = value; }
        }

        private Label _Label93;
        internal Label Label93
        {
            get { return _Label93; }
            set { _Label93 = value; }
        }

        private Label _Label92;
        internal Label Label92
        {
            get { return _Label92; }
            set { _Label92 = value; }
        }

        private Label _Label91;
        internal Label Label91
        {
            get { return _Label91; }
            set { _Label91 = value; }
        }

        private Label _Label90;
        internal Label Label90
        {
            get { return _Label90; }
            set { _Label90 = value; }
        }

        private Label _Label89;
        internal Label Label89
        {
            get { return _Label89; }
            set { _Label89 = value; }
        }

        private Label _Label88;
        internal Label Label88
        {
            get { return _Label88; }
            set { _Label88 = value; }
        }

        private Label _Label87;
        internal Label Label87
        {
            get { return _Label87; }
            set { _Label87 = value; }
        }

        private Label _Label86;
        internal Label Label86
        {
            get { return _Label86; }
            set { _Label86 = value; }
        }

        private Label _Label84;
        internal Label Label84
        {
            get { return _Label84; }
            set { _Label84 = value; }
        }

        private Label _Label83;
        internal Label Label83
        {
            get { return _Label83; }
            set { _Label83 = value; }
        }

        private Label _Label82;
        internal Label Label82
        {
            get { return _Label82; }
            set { _Label82 = value; }
        }

        private Label _Label81;
        internal Label Label81
        {
            get { return _Label81; }
            set { _Label81 = value; }
        }

        private Label _Label80;
        internal Label Label80
        {
            get { return _Label80; }
            set { _Label80 = value; }
        }

        private Label _Label107;
        internal Label Label107
        {
            get { return _Label107; }
            set { _Label107 = value; }
        }

        private Label _Label106;
        internal Label Label106
        {
            get { return _Label106; }
            set { _Label106 = value; }
        }

        private Label _Label105;
        internal Label Label105
        {
            get { return _Label105; }
            set { _Label105 = value; }
        }

        private Label _Label104;
        internal Label Label104
        {
            get { return _Label104; }
            set { _Label104 = value; }
        }

        private Label _Label103;
        internal Label Label103
        {
            get { return _Label103; }
            set { _Label103 = value; }
        }

        private Label _Label101;
        internal Label Label101
        {
            get { return _Label101; }
            set { _Label101 = value; }
        }

        private Label _Label100;
        internal Label Label100
        {
            get { return _Label100; }
            set { _Label100 = value; }
        }

        private Label _Label99;
        internal Label Label99
        {
            get { return _Label99; }
            set { _Label99 = value; }
        }

        private Label _Label98;
        internal Label Label98
        {
            get { return _Label98; }
            set { _Label98 = value; }
        }

        private Label _Label97;
        internal Label Label97
        {
            get { return _Label97; }
            set { _Label97 = value; }
        }

        /// <summary>
        /// Private-only text boxes. Their names contain digits and letters that this declaration
        /// does not explain, so their meaning must be taken from where they are read and written.
        /// </summary>
        private TextBox _txtInt234C;

        private TextBox _txtInt234B;

        private TextBox _txtInt234A;

        private TextBox _txtRelief91;

        private TextBox _txtRelief90;

        private TextBox _txtRelief89;

        private Label _Label110;
        internal Label Label110
        {
            get { return _Label110; }
            set { _Label110 = value; }
        }

        /// <summary>
        /// Another run of private-only text boxes, reachable only from inside this class.
        /// </summary>
        private TextBox _txtGrossTaxLiability;

        private TextBox _txtEduCess;

        private TextBox _txtTaxPayableOnTotalIncome;

        private TextBox _txtRebate;

        private TextBox _txtSplRateTax;

        private TextBox _txtNormalRateTax;

        private TextBox _txtTDSPaid;

        private TextBox _txtAdvTaxPaid;

        private TextBox _txtAggregateLiability;

        private TextBox _txtTotalInterest;

        private TextBox _txtNetTaxLiability;

        private TextBox _txtTotalRelief;

        /// <summary>
        /// txtRefund and txtTaxPayable just below are exposed through wrappers, so code elsewhere
        /// in the assembly can read their Text directly.
        /// </summary>
        private TextBox _txtRefund;
        internal TextBox txtRefund
        {
            get { return _txtRefund; }
            set { _txtRefund = value; }
        }

        private TextBox _txtTaxPayable;
        internal TextBox txtTaxPayable
        {
            get { return _txtTaxPayable; }
            set { _txtTaxPayable = value; }
        }

        private TextBox _txtTotalTaxesPaid;

        private TextBox _txtSATaxPaid;

        /// <summary>
        /// Three text boxes exposed through plain wrappers. Their Text values are strings of any
        /// length, because a TextBox enforces no format beyond its MaxLength property.
        /// </summary>
        private TextBox _txtVerificationPAN;
        internal TextBox txtVerificationPAN
        {
            get { return _txtVerificationPAN; }
            set { _txtVerificationPAN = value; }
        }

        private TextBox _txtFatherName;
        internal TextBox txtFatherName
        {
            get { return _txtFatherName; }
            set { _txtFatherName = value; }
        }

        private TextBox _txtFullName;
        internal TextBox txtFullName
        {
            get { return _txtFullName; }
            set { _txtFullName = value; }
        }

        private Label _Label129;
        internal Label Label129
        {
            get { return _Label129; }
            set { _Label129 = value; }
        }

        private Label _Label123;
        internal Label Label123
        {
            get { return _Label123; }
            set { _Label123 = value; }
        }

        private Label _Label122;
        internal Label Label122
        {
            get { return _Label122; }
            set { _Label122 = value; }
        }

        private Label _Label135;
        internal Label Label135
        {
            get { return _Label135; }
            set { _Label135 = value; }
        }

        private TextBox _txtTRPName;
        internal TextBox txtTRPName
        {
            get { return _txtTRPName; }
            set { _txtTRPName = value; }
        }

        private TextBox _txtTRPIDNo;
        internal TextBox txtTRPIDNo
        {
            get { return _txtTRPIDNo; }
            set { _txtTRPIDNo = value; }
        }

        private Label _Label134;
        internal Label Label134
        {
            get { return _Label134; }
            set { _Label134 = value; }
        }

        private Label _Label133;
        internal Label Label133
        {
            get { return _Label133; }
            set { _Label133 = value; }
        }

        /// <summary>
        /// A MaskedTextBox's Text, with the default TextMaskFormat of IncludeLiterals, contains the
        /// mask's literal characters as well as the typed ones. MaskCompleted stays false until
        /// every required mask position is filled, so a half-typed value still yields a non-empty
        /// Text.
        /// </summary>
        private MaskedTextBox _mskFormDate;
        internal MaskedTextBox mskFormDate
        {
            get { return _mskFormDate; }
            set { _mskFormDate = value; }
        }

        private TextBox _txtTRPAmount;
        internal TextBox txtTRPAmount
        {
            get { return _txtTRPAmount; }
            set { _txtTRPAmount = value; }
        }

        /// <summary>
        /// The spread control is private while its matching sheet just below is exposed. Other
        /// classes can therefore reach the cells but not the control. In FarPoint Spread, a
        /// SheetView holds one sheet's rows, columns and cells, indexed from 0.
        /// </summary>
        private FpSpread _sprSalary;

        /// <summary>
        /// Exposed sheet. Cells[row, column] takes zero-based indexes, and an index at or past
        /// RowCount or ColumnCount is outside the sheet.
        /// </summary>
        private SheetView _sprSalary_Sheet1;
        internal SheetView sprSalary_Sheet1
        {
            get { return _sprSalary_Sheet1; }
            set { _sprSalary_Sheet1 = value; }
        }

        /// <summary>
        /// Private-only text box, reachable only from inside this class.
        /// </summary>
        private TextBox _txtSalaryIncome;

        private Label _Label136;
        internal Label Label136
        {
            get { return _Label136; }
            set { _Label136 = value; }
        }

        /// <summary>
        /// Private-only text box, with no wrapper.
        /// </summary>
        private TextBox _txtHousePropIncome;

        private Label _Label137;
        internal Label Label137
        {
            get { return _Label137; }
            set { _Label137 = value; }
        }

        /// <summary>
        /// From here to the button below, most text boxes are exposed through wrappers;
        /// _txtTotalHousePropIncome is the one left private.
        /// </summary>
        private TextBox _txtTotalInterestPayable;
        internal TextBox txtTotalInterestPayable
        {
            get { return _txtTotalInterestPayable; }
            set { _txtTotalInterestPayable = value; }
        }

        private TextBox _txtTotal30Perct;
        internal TextBox txtTotal30Perct
        {
            get { return _txtTotal30Perct; }
            set { _txtTotal30Perct = value; }
        }

        private TextBox _txtTotalBalance;
        internal TextBox txtTotalBalance
        {
            get { return _txtTotalBalance; }
            set { _txtTotalBalance = value; }
        }

        private TextBox _txtTotalHousePropIncome;

        private TextBox _txtTotalHPIncome;
        internal TextBox txtTotalHPIncome
        {
            get { return _txtTotalHPIncome; }
            set { _txtTotalHPIncome = value; }
        }

        private TextBox _txtTotalBPlusC;
        internal TextBox txtTotalBPlusC
        {
            get { return _txtTotalBPlusC; }
            set { _txtTotalBPlusC = value; }
        }

        private TextBox _txtTaxesPaidToLA;
        internal TextBox txtTaxesPaidToLA
        {
            get { return _txtTaxesPaidToLA; }
            set { _txtTaxesPaidToLA = value; }
        }

        private TextBox _txtRentUnrealised;
        internal TextBox txtRentUnrealised
        {
            get { return _txtRentUnrealised; }
            set { _txtRentUnrealised = value; }
        }

        private TextBox _txtTotalAnnualLetableValue;
        internal TextBox txtTotalAnnualLetableValue
        {
            get { return _txtTotalAnnualLetableValue; }
            set { _txtTotalAnnualLetableValue = value; }
        }

        /// <summary>
        /// Private button with no wrapper. The group box exposed further down, grbCoOwnProperty, is
        /// a separate reference; these declarations do not link the two.
        /// </summary>
        private Button _cmdDetailsOfCoOwner;

        private Label _Label144;
        internal Label Label144
        {
            get { return _Label144; }
            set { _Label144 = value; }
        }

        private Label _Label152;
        internal Label Label152
        {
            get { return _Label152; }
            set { _Label152 = value; }
        }

        private Label _Label151;
        internal Label Label151
        {
            get { return _Label151; }
            set { _Label151 = value; }
        }

        private Label _Label150;
        internal Label Label150
        {
            get { return _Label150; }
            set { _Label150 = value; }
        }

        private Label _Label148;
        internal Label Label148
        {
            get { return _Label148; }
            set { _Label148 = value; }
        }

        private Label _Label147;
        internal Label Label147
        {
            get { return _Label147; }
            set { _Label147 = value; }
        }

        private Label _Label146;
        internal Label Label146
        {
            get { return _Label146; }
            set { _Label146 = value; }
        }

        private Label _Label145;
        internal Label Label145
        {
            get { return _Label145; }
            set { _Label145 = value; }
        }

        private Label _Label154;
        internal Label Label154
        {
            get { return _Label154; }
            set { _Label154 = value; }
        }

        private Label _Label153;
        internal Label Label153
        {
            get { return _Label153; }
            set { _Label153 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet, sprOSOther_Sheet1, is exposed below.
        /// </summary>
        private FpSpread _sprOSOther;

        /// <summary>
        /// The sheet is reachable from elsewhere in the assembly even though the control holding it
        /// is not.
        /// </summary>
        private SheetView _sprOSOther_Sheet1;
        internal SheetView sprOSOther_Sheet1
        {
            get { return _sprOSOther_Sheet1; }
            set { _sprOSOther_Sheet1 = value; }
        }

        private Label _Label161;
        internal Label Label161
        {
            get { return _Label161; }
            set { _Label161 = value; }
        }

        private Label _Label160;
        internal Label Label160
        {
            get { return _Label160; }
            set { _Label160 = value; }
        }

        private Label _Label159;
        internal Label Label159
        {
            get { return _Label159; }
            set { _Label159 = value; }
        }

        private Label _Label158;
        internal Label Label158
        {
            get { return _Label158; }
            set { _Label158 = value; }
        }

        private Label _Label157;
        internal Label Label157
        {
            get { return _Label157; }
            set { _Label157 = value; }
        }

        private Label _Label156;
        internal Label Label156
        {
            get { return _Label156; }
            set { _Label156 = value; }
        }

        /// <summary>
        /// Exposed text box, unlike the private text boxes that follow it.
        /// </summary>
        private TextBox _txtOtherSourceIncome;
        internal TextBox txtOtherSourceIncome
        {
            get { return _txtOtherSourceIncome; }
            set { _txtOtherSourceIncome = value; }
        }

        /// <summary>
        /// Run of thirteen private-only text boxes, ending with _txtOtherGrossIncome. None has a
        /// wrapper, so only code in this class touches them.
        /// </summary>
        private TextBox _txtBalanceRaceHorseIncome;

        private TextBox _txtDeductionSec57RaceHorse;

        private TextBox _txtReceiptRaceHorse;

        private TextBox _txtOtherIncomeOthSource;

        private TextBox _txtIncomeFrmOthSrc;

        private TextBox _txtTotalSec57;

        private TextBox _txtDepreciationSec57;

        private TextBox _txtExpensesSec57;

        private TextBox _txtRentalIncome;

        private TextBox _txtInterestIncome;

        private TextBox _txtDividendOthThan22e;

        private TextBox _txtOtherGrossIncome;

        /// <summary>
        /// Two spread controls held privately; their sheets are exposed.
        /// </summary>
        private FpSpread _sprCurrYearSetoff;

        private SheetView _sprCurrYearSetoff_Sheet1;
        internal SheetView sprCurrYearSetoff_Sheet1
        {
            get { return _sprCurrYearSetoff_Sheet1; }
            set { _sprCurrYearSetoff_Sheet1 = value; }
        }

        private FpSpread _sprSetoffBfLosses;

        private SheetView _sprSetoffBfLosses_Sheet1;
        internal SheetView sprSetoffBfLosses_Sheet1
        {
            get { return _sprSetoffBfLosses_Sheet1; }
            set { _sprSetoffBfLosses_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTotalDeduction;
        internal TextBox txtTotalDeduction
        {
            get { return _txtTotalDeduction; }
            set { _txtTotalDeduction = value; }
        }

        /// <summary>
        /// Private spread control with an exposed sheet, the same split as the spreads above.
        /// </summary>
        private FpSpread _sprBfCfLosses;

        private SheetView _sprBfCfLosses_Sheet1;
        internal SheetView sprBfCfLosses_Sheet1
        {
            get { return _sprBfCfLosses_Sheet1; }
            set { _sprBfCfLosses_Sheet1 = value; }
        }

        /// <summary>
        /// spr80GB and spr80GA each keep the control private and expose only the sheet.
        /// </summary>
        private FpSpread _spr80GB;

        private SheetView _spr80GB_Sheet1;
        internal SheetView spr80GB_Sheet1
        {
            get { return _spr80GB_Sheet1; }
            set { _spr80GB_Sheet1 = value; }
        }

        private FpSpread _spr80GA;

        private SheetView _spr80GA_Sheet1;
        internal SheetView spr80GA_Sheet1
        {
            get { return _spr80GA_Sheet1; }
            set { _spr80GA_Sheet1 = value; }
        }

        private Label _Label185;
        internal Label Label185
        {
            get { return _Label185; }
            set { _Label185 = value; }
        }

        private Label _Label184;
        internal Label Label184
        {
            get { return _Label184; }
            set { _Label184 = value; }
        }

        private Label _Label183;
        internal Label Label183
        {
            get { return _Label183; }
            set { _Label183 = value; }
        }

        private Label _Label182;
        internal Label Label182
        {
            get { return _Label182; }
            set { _Label182 = value; }
        }

        private Label _Label181;
        internal Label Label181
        {
            get { return _Label181; }
            set { _Label181 = value; }
        }

        /// <summary>
        /// spr80GD and spr80GC follow the same private-control, exposed-sheet split.
        /// </summary>
        private FpSpread _spr80GD;

        private SheetView _spr80GD_Sheet1;
        internal SheetView spr80GD_Sheet1
        {
            get { return _spr80GD_Sheet1; }
            set { _spr80GD_Sheet1 = value; }
        }

        private FpSpread _spr80GC;

        private SheetView _spr80GC_Sheet1;
        internal SheetView spr80GC_Sheet1
        {
            get { return _spr80GC_Sheet1; }
            set { _spr80GC_Sheet1 = value; }
        }

        /// <summary>
        /// Five private text boxes, from _txtTotalDonations through _txtAmtDonationA. The exposed
        /// _txtELgAmtDonation text boxes further down are separate fields and are not linked to
        /// these by the declarations.
        /// </summary>
        private TextBox _txtTotalDonations;

        private TextBox _txtAmtDonationD;

        private TextBox _txtAmtDonationC;

        private TextBox _txtAmtDonationB;

        private TextBox _txtAmtDonationA;

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprMinorIncome;

        private SheetView _sprMinorIncome_Sheet1;
        internal SheetView sprMinorIncome_Sheet1
        {
            get { return _sprMinorIncome_Sheet1; }
            set { _sprMinorIncome_Sheet1 = value; }
        }

        private Label _Label194;
        internal Label Label194
        {
            get { return _Label194; }
            set { _Label194 = value; }
        }

        private Label _Label193;
        internal Label Label193
        {
            get { return _Label193; }
            set { _Label193 = value; }
        }

        private Label _Label186;
        internal Label Label186
        {
            get { return _Label186; }
            set { _Label186 = value; }
        }

        /// <summary>
        /// Three private-only text boxes.
        /// </summary>
        private TextBox _txtOtherExemptIncome;

        private TextBox _txtGrossAgri;

        private TextBox _txtInterestExmptIncome;

        /// <summary>
        /// sprTDS16 and sprAdvanceTax each keep the control private and expose only the sheet.
        /// </summary>
        private FpSpread _sprTDS16;

        private SheetView _sprTDS16_Sheet1;
        internal SheetView sprTDS16_Sheet1
        {
            get { return _sprTDS16_Sheet1; }
            set { _sprTDS16_Sheet1 = value; }
        }

        private FpSpread _sprAdvanceTax;

        private SheetView _sprAdvanceTax_Sheet1;
        internal SheetView sprAdvanceTax_Sheet1
        {
            get { return _sprAdvanceTax_Sheet1; }
            set { _sprAdvanceTax_Sheet1 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTotalTDS16;

        private Label _Label195;
        internal Label Label195
        {
            get { return _Label195; }
            set { _Label195 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTDS16A;

        private Label _Label196;
        internal Label Label196
        {
            get { return _Label196; }
            set { _Label196 = value; }
        }

        /// <summary>
        /// Here both the spread control and its sheet have wrappers, so outside code can reach the
        /// control's own properties (such as Visible or Sheets) as well as the cells.
        /// </summary>
        private FpSpread _sprTDS16A;
        internal FpSpread sprTDS16A
        {
            get { return _sprTDS16A; }
            set { _sprTDS16A = value; }
        }

        private SheetView _sprTDS16A_Sheet1;
        internal SheetView sprTDS16A_Sheet1
        {
            get { return _sprTDS16A_Sheet1; }
            set { _sprTDS16A_Sheet1 = value; }
        }

        /// <summary>
        /// Four exposed text boxes declared in the order A, D, C, B. Field order has no effect on
        /// their position or tab order.
        /// </summary>
        private TextBox _txtELgAmtDonationA;
        internal TextBox txtELgAmtDonationA
        {
            get { return _txtELgAmtDonationA; }
            set { _txtELgAmtDonationA = value; }
        }

        private TextBox _txtELgAmtDonationD;
        internal TextBox txtELgAmtDonationD
        {
            get { return _txtELgAmtDonationD; }
            set { _txtELgAmtDonationD = value; }
        }

        private TextBox _txtELgAmtDonationC;
        internal TextBox txtELgAmtDonationC
        {
            get { return _txtELgAmtDonationC; }
            set { _txtELgAmtDonationC = value; }
        }

        private TextBox _txtELgAmtDonationB;
        internal TextBox txtELgAmtDonationB
        {
            get { return _txtELgAmtDonationB; }
            set { _txtELgAmtDonationB = value; }
        }

        /// <summary>
        /// Spread control and sheet are both exposed through wrappers.
        /// </summary>
        private FpSpread _sprIncChargebleIT3;
        internal FpSpread sprIncChargebleIT3
        {
            get { return _sprIncChargebleIT3; }
            set { _sprIncChargebleIT3 = value; }
        }

        private SheetView _sprIncChargebleIT3_Sheet1;
        internal SheetView sprIncChargebleIT3_Sheet1
        {
            get { return _sprIncChargebleIT3_Sheet1; }
            set { _sprIncChargebleIT3_Sheet1 = value; }
        }

        /// <summary>
        /// Two exposed text boxes.
        /// </summary>
        private TextBox _txtISchEITotal;
        internal TextBox txtISchEITotal
        {
            get { return _txtISchEITotal; }
            set { _txtISchEITotal = value; }
        }

        private TextBox _txtSchdSITotal;
        internal TextBox txtSchdSITotal
        {
            get { return _txtSchdSITotal; }
            set { _txtSchdSITotal = value; }
        }

        /// <summary>
        /// Spread control and sheet both exposed.
        /// </summary>
        private FpSpread _sprITR2SchdFSI;
        internal FpSpread sprITR2SchdFSI
        {
            get { return _sprITR2SchdFSI; }
            set { _sprITR2SchdFSI = value; }
        }

        private SheetView _sprITR2SchdFSI_Sheet1;
        internal SheetView sprITR2SchdFSI_Sheet1
        {
            get { return _sprITR2SchdFSI_Sheet1; }
            set { _sprITR2SchdFSI_Sheet1 = value; }
        }

        /// <summary>
        /// Two exposed text boxes.
        /// </summary>
        private TextBox _txtTotIncDTANotAppl;
        internal TextBox txtTotIncDTANotAppl
        {
            get { return _txtTotIncDTANotAppl; }
            set { _txtTotIncDTANotAppl = value; }
        }

        private TextBox _txtTotIncDTAAppl;
        internal TextBox txtTotIncDTAAppl
        {
            get { return _txtTotIncDTAAppl; }
            set { _txtTotIncDTAAppl = value; }
        }

        /// <summary>
        /// The sheet declared right after this control carries a name that matches the next
        /// control, sprITR2SchdTR, rather than this one. Nothing in these declarations adds a sheet
        /// to either control, so the pairing is set wherever the sheets are added.
        /// </summary>
        private FpSpread _sprSchdT;
        internal FpSpread sprSchdT
        {
            get { return _sprSchdT; }
            set { _sprSchdT = value; }
        }

        private SheetView _sprITR2SchdTR_Sheet1;
        internal SheetView sprITR2SchdTR_Sheet1
        {
            get { return _sprITR2SchdTR_Sheet1; }
            set { _sprITR2SchdTR_Sheet1 = value; }
        }

        private FpSpread _sprITR2SchdTR;
        internal FpSpread sprITR2SchdTR
        {
            get { return _sprITR2SchdTR; }
            set { _sprITR2SchdTR = value; }
        }

        /// <summary>
        /// From here to the FAF pair, each spread control and its sheet are both exposed through
        /// plain wrappers.
        /// </summary>
        private FpSpread _sprSchITR2FAA;
        internal FpSpread sprSchITR2FAA
        {
            get { return _sprSchITR2FAA; }
            set { _sprSchITR2FAA = value; }
        }

        private SheetView _sprSchITR2FAA_Sheet1;
        internal SheetView sprSchITR2FAA_Sheet1
        {
            get { return _sprSchITR2FAA_Sheet1; }
            set { _sprSchITR2FAA_Sheet1 = value; }
        }

        private FpSpread _sprITR2SchFAB;
        internal FpSpread sprITR2SchFAB
        {
            get { return _sprITR2SchFAB; }
            set { _sprITR2SchFAB = value; }
        }

        private SheetView _sprITR2SchFAB_Sheet1;
        internal SheetView sprITR2SchFAB_Sheet1
        {
            get { return _sprITR2SchFAB_Sheet1; }
            set { _sprITR2SchFAB_Sheet1 = value; }
        }

        private FpSpread _sprITR2SchFAC;
        internal FpSpread sprITR2SchFAC
        {
            get { return _sprITR2SchFAC; }
            set { _sprITR2SchFAC = value; }
        }

        private SheetView _sprITR2SchFAC_Sheet1;
        internal SheetView sprITR2SchFAC_Sheet1
        {
            get { return _sprITR2SchFAC_Sheet1; }
            set { _sprITR2SchFAC_Sheet1 = value; }
        }

        private FpSpread _sprITR2SchFAD;
        internal FpSpread sprITR2SchFAD
        {
            get { return _sprITR2SchFAD; }
            set { _sprITR2SchFAD = value; }
        }

        private SheetView _sprITR2SchFAD_Sheet1;
        internal SheetView sprITR2SchFAD_Sheet1
        {
            get { return _sprITR2SchFAD_Sheet1; }
            set { _sprITR2SchFAD_Sheet1 = value; }
        }

        private FpSpread _sprITR2SchFAE;
        internal FpSpread sprITR2SchFAE
        {
            get { return _sprITR2SchFAE; }
            set { _sprITR2SchFAE = value; }
        }

        private SheetView _sprITR2SchFAE_Sheet1;
        internal SheetView sprITR2SchFAE_Sheet1
        {
            get { return _sprITR2SchFAE_Sheet1; }
            set { _sprITR2SchFAE_Sheet1 = value; }
        }

        private FpSpread _sprITR2SchFAF;
        internal FpSpread sprITR2SchFAF
        {
            get { return _sprITR2SchFAF; }
            set { _sprITR2SchFAF = value; }
        }

        private SheetView _sprITR2SchFAF_Sheet1;
        internal SheetView sprITR2SchFAF_Sheet1
        {
            get { return _sprITR2SchFAF_Sheet1; }
            set { _sprITR2SchFAF_Sheet1 = value; }
        }

        /// <summary>
        /// A ComboBox reports SelectedIndex -1 and SelectedItem null when nothing is chosen. In
        /// DropDown style, Text can also hold typed text that matches no list item.
        /// </summary>
        private ComboBox _cboSch5A;
        internal ComboBox cboSch5A
        {
            get { return _cboSch5A; }
            set { _cboSch5A = value; }
        }

        private Label _Label220;
        internal Label Label220
        {
            get { return _Label220; }
            set { _Label220 = value; }
        }

        /// <summary>
        /// Spread control and sheet both exposed.
        /// </summary>
        private FpSpread _sprITR2Sch5A;
        internal FpSpread sprITR2Sch5A
        {
            get { return _sprITR2Sch5A; }
            set { _sprITR2Sch5A = value; }
        }

        private SheetView _sprITR2Sch5A_Sheet1;
        internal SheetView sprITR2Sch5A_Sheet1
        {
            get { return _sprITR2Sch5A_Sheet1; }
            set { _sprITR2Sch5A_Sheet1 = value; }
        }

        /// <summary>
        /// Hiding or disabling a GroupBox hides or disables every control inside it, because
        /// children take their visibility and enabled state from their parent.
        /// </summary>
        private GroupBox _grbCoOwnProperty;
        internal GroupBox grbCoOwnProperty
        {
            get { return _grbCoOwnProperty; }
            set { _grbCoOwnProperty = value; }
        }

        /// <summary>
        /// Private spread control with an exposed sheet.
        /// </summary>
        private FpSpread _sprITR2CoOwnerProp;

        private SheetView _sprITR2CoOwnerProp_Sheet1;
        internal SheetView sprITR2CoOwnerProp_Sheet1
        {
            get { return _sprITR2CoOwnerProp_Sheet1; }
            set { _sprITR2CoOwnerProp_Sheet1 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTotalElgDonation;

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtIncChargableSal;
        internal TextBox txtIncChargableSal
        {
            get { return _txtIncChargableSal; }
            set { _txtIncChargableSal = value; }
        }

        private Label _Label221;
        internal Label Label221
        {
            get { return _Label221; }
            set { _Label221 = value; }
        }

        private Label _Label219;
        internal Label Label219
        {
            get { return _Label219; }
            set { _Label219 = value; }
        }

        private Label _Label218;
        internal Label Label218
        {
            get { return _Label218; }
            set { _Label218 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTotalTaxRefund;
        internal TextBox txtTotalTaxRefund
        {
            get { return _txtTotalTaxRefund; }
            set { _txtTotalTaxRefund = value; }
        }

        /// <summary>
        /// Exposed combo box. SelectedIndex is -1 until an item is chosen.
        /// </summary>
        private ComboBox _cboYNOutsideIndia;
        internal ComboBox cboYNOutsideIndia
        {
            get { return _cboYNOutsideIndia; }
            set { _cboYNOutsideIndia = value; }
        }

        /// <summary>
        /// Two exposed text boxes.
        /// </summary>
        private TextBox _txtTxReliefUS90A;
        internal TextBox txtTxReliefUS90A
        {
            get { return _txtTxReliefUS90A; }
            set { _txtTxReliefUS90A = value; }
        }

        private TextBox _txtTotTaxOnFSI;
        internal TextBox txtTotTaxOnFSI
        {
            get { return _txtTotTaxOnFSI; }
            set { _txtTotTaxOnFSI = value; }
        }

        /// <summary>
        /// Private-only text box.
        /// </summary>
        private TextBox _txtSTCGAppRate;

        private Label _Label222;
        internal Label Label222
        {
            get { return _Label222; }
            set { _Label222 = value; }
        }

        /// <summary>
        /// Two private-only text boxes.
        /// </summary>
        private TextBox _txtTaxPybleOnRebate;

        private TextBox _txtRebate87A;

        private Label _Label226;
        internal Label Label226
        {
            get { return _Label226; }
            set { _Label226 = value; }
        }

        private Label _Label225;
        internal Label Label225
        {
            get { return _Label225; }
            set { _Label225 = value; }
        }

        /// <summary>
        /// Private-only text box.
        /// </summary>
        private TextBox _txtSurcharge;

        private Label _Label227;
        internal Label Label227
        {
            get { return _Label227; }
            set { _Label227 = value; }
        }

        private Label _Label232;
        internal Label Label232
        {
            get { return _Label232; }
            set { _Label232 = value; }
        }

        /// <summary>
        /// Two private-only text boxes.
        /// </summary>
        private TextBox _txtIncChrgAtSpecialRate;

        private TextBox _txtWinningFromLotteries;

        private Label _Label233;
        internal Label Label233
        {
            get { return _Label233; }
            set { _Label233 = value; }
        }

        /// <summary>
        /// Tab pages 15 and 16 are exposed.
        /// </summary>
        private TabPage _TabPage15;
        internal TabPage TabPage15
        {
            get { return _TabPage15; }
            set { _TabPage15 = value; }
        }

        private TabPage _TabPage16;
        internal TabPage TabPage16
        {
            get { return _TabPage16; }
            set { _TabPage16 = value; }
        }

        /// <summary>
        /// Exposed label.
        /// </summary>
        private Label _lblFillFrom;
        internal Label lblFillFrom
        {
            get { return _lblFillFrom; }
            set { _lblFillFrom = value; }
        }

        /// <summary>
        /// Exposed tab page.
        /// </summary>
        private TabPage _TabPage1;
        internal TabPage TabPage1
        {
            get { return _TabPage1; }
            set { _TabPage1 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboCountry;
        internal ComboBox cboCountry
        {
            get { return _cboCountry; }
            set { _cboCountry = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtEmail2;
        internal TextBox txtEmail2
        {
            get { return _txtEmail2; }
            set { _txtEmail2 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboCivilCode;
        internal ComboBox cboCivilCode
        {
            get { return _cboCivilCode; }
            set { _cboCivilCode = value; }
        }

        private Label _Label33;
        internal Label Label33
        {
            get { return _Label33; }
            set { _Label33 = value; }
        }

        private Label _Label192;
        internal Label Label192
        {
            get { return _Label192; }
            set { _Label192 = value; }
        }

        private Label _Label191;
        internal Label Label191
        {
            get { return _Label191; }
            set { _Label191 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtReprName;
        internal TextBox txtReprName
        {
            get { return _txtReprName; }
            set { _txtReprName = value; }
        }

        private Label _Label32;
        internal Label Label32
        {
            get { return _Label32; }
            set { _Label32 = value; }
        }

        private Label _Label190;
        internal Label Label190
        {
            get { return _Label190; }
            set { _Label190 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboReturnCode;
        internal ComboBox cboReturnCode
        {
            get { return _cboReturnCode; }
            set { _cboReturnCode = value; }
        }

        private Label _Label29;
        internal Label Label29
        {
            get { return _Label29; }
            set { _Label29 = value; }
        }

        private Label _Label166;
        internal Label Label166
        {
            get { return _Label166; }
            set { _Label166 = value; }
        }

        private Label _Label28;
        internal Label Label28
        {
            get { return _Label28; }
            set { _Label28 = value; }
        }

        /// <summary>
        /// Unlike the labels around it, _Label1 has no wrapper and is private.
        /// </summary>
        private Label _Label1;

        /// <summary>
        /// Private-only text box; the middle and last name boxes declared below are private too.
        /// </summary>
        private TextBox _txtFirstName;

        private Label _Label4;
        internal Label Label4
        {
            get { return _Label4; }
            set { _Label4 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtMobileNo2;
        internal TextBox txtMobileNo2
        {
            get { return _txtMobileNo2; }
            set { _txtMobileNo2 = value; }
        }

        private Label _Label5;
        internal Label Label5
        {
            get { return _Label5; }
            set { _Label5 = value; }
        }

        /// <summary>
        /// Masked date box. With IncludeLiterals, its Text keeps separator characters even when the
        /// typed part is blank, so an untouched box can still return a non-empty string.
        /// </summary>
        private MaskedTextBox _mskDOB;
        internal MaskedTextBox mskDOB
        {
            get { return _mskDOB; }
            set { _mskDOB = value; }
        }

        /// <summary>
        /// Two private-only text boxes.
        /// </summary>
        private TextBox _txtMiddleName;

        private TextBox _txtLastName;

        private Label _Label7;
        internal Label Label7
        {
            get { return _Label7; }
            set { _Label7 = value; }
        }

        /// <summary>
        /// Both combo boxes are private, with no wrappers.
        /// </summary>
        private ComboBox _cboStatus;

        private ComboBox _cboResStatus;

        private Label _Label8;
        internal Label Label8
        {
            get { return _Label8; }
            set { _Label8 = value; }
        }

        private Label _Label27;
        internal Label Label27
        {
            get { return _Label27; }
            set { _Label27 = value; }
        }

        /// <summary>
        /// Exposed text box. A TextBox accepts any characters unless code limits them, so format
        /// checks have to happen where the value is read.
        /// </summary>
        private TextBox _txtPAN;
        internal TextBox txtPAN
        {
            get { return _txtPAN; }
            set { _txtPAN = value; }
        }

        /// <summary>
        /// Masked date box. Check MaskCompleted before parsing its Text as a date.
        /// </summary>
        private MaskedTextBox _mskRetDate;
        internal MaskedTextBox mskRetDate
        {
            get { return _mskRetDate; }
            set { _mskRetDate = value; }
        }

        private Label _Label9;
        internal Label Label9
        {
            get { return _Label9; }
            set { _Label9 = value; }
        }

        private Label _Label26;
        internal Label Label26
        {
            get { return _Label26; }
            set { _Label26 = value; }
        }

        /// <summary>
        /// Exposed address line text box.
        /// </summary>
        private TextBox _txtAddress1;
        internal TextBox txtAddress1
        {
            get { return _txtAddress1; }
            set { _txtAddress1 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtReceiptNo;
        internal TextBox txtReceiptNo
        {
            get { return _txtReceiptNo; }
            set { _txtReceiptNo = value; }
        }

        private Label _Label10;
        internal Label Label10
        {
            get { return _Label10; }
            set { _Label10 = value; }
        }

        private Label _Label25;
        internal Label Label25
        {
            get { return _Label25; }
            set { _Label25 = value; }
        }

        /// <summary>
        /// Exposed address line text box.
        /// </summary>
        private TextBox _txtAddress2;
        internal TextBox txtAddress2
        {
            get { return _txtAddress2; }
            set { _txtAddress2 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboReturnType;
        internal ComboBox cboReturnType
        {
            get { return _cboReturnType; }
            set { _cboReturnType = value; }
        }

        private Label _Label11;
        internal Label Label11
        {
            get { return _Label11; }
            set { _Label11 = value; }
        }

        private Label _Label24;
        internal Label Label24
        {
            get { return _Label24; }
            set { _Label24 = value; }
        }

        /// <summary>
        /// Two more exposed address line text boxes.
        /// </summary>
        private TextBox _txtAddress3;
        internal TextBox txtAddress3
        {
            get { return _txtAddress3; }
            set { _txtAddress3 = value; }
        }

        private TextBox _txtAddress4;
        internal TextBox txtAddress4
        {
            get { return _txtAddress4; }
            set { _txtAddress4 = value; }
        }

        private Label _Label12;
        internal Label Label12
        {
            get { return _Label12; }
            set { _Label12 = value; }
        }

        private Label _Label22;
        internal Label Label22
        {
            get { return _Label22; }
            set { _Label22 = value; }
        }

        private Label _Label13;
        internal Label Label13
        {
            get { return _Label13; }
            set { _Label13 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboState;
        internal ComboBox cboState
        {
            get { return _cboState; }
            set { _cboState = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtCity;
        internal TextBox txtCity
        {
            get { return _txtCity; }
            set { _txtCity = value; }
        }

        private Label _Label14;
        internal Label Label14
        {
            get { return _Label14; }
            set { _Label14 = value; }
        }

        private Label _Label15;
        internal Label Label15
        {
            get { return _Label15; }
            set { _Label15 = value; }
        }

        /// <summary>
        /// Exposed text box. As a plain TextBox it takes any characters, including non-digits,
        /// unless limited elsewhere.
        /// </summary>
        private TextBox _txtPIN;
        internal TextBox txtPIN
        {
            get { return _txtPIN; }
            set { _txtPIN = value; }
        }

        private Label _Label17;
        internal Label Label17
        {
            get { return _Label17; }
            set { _Label17 = value; }
        }

        private Label _Label18;
        internal Label Label18
        {
            get { return _Label18; }
            set { _Label18 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtEmail1;
        internal TextBox txtEmail1
        {
            get { return _txtEmail1; }
            set { _txtEmail1 = value; }
        }

        private Label _Label20;
        internal Label Label20
        {
            get { return _Label20; }
            set { _Label20 = value; }
        }

        /// <summary>
        /// Three exposed contact number text boxes. Each holds its value as a string, so leading
        /// zeros survive; converting to a number would drop them.
        /// </summary>
        private TextBox _txtSTDCode;
        internal TextBox txtSTDCode
        {
            get { return _txtSTDCode; }
            set { _txtSTDCode = value; }
        }

        private TextBox _txtMobileNo1;
        internal TextBox txtMobileNo1
        {
            get { return _txtMobileNo1; }
            set { _txtMobileNo1 = value; }
        }

        private TextBox _txtPhoneNo;
        internal TextBox txtPhoneNo
        {
            get { return _txtPhoneNo; }
            set { _txtPhoneNo = value; }
        }

        private Label _Label19;
        internal Label Label19
        {
            get { return _Label19; }
            set { _Label19 = value; }
        }

        private Label _Label34;
        internal Label Label34
        {
            get { return _Label34; }
            set { _Label34 = value; }
        }

        /// <summary>
        /// Two exposed text boxes.
        /// </summary>
        private TextBox _txtTotal;
        internal TextBox txtTotal
        {
            get { return _txtTotal; }
            set { _txtTotal = value; }
        }

        private TextBox _txtLossesOfCrYear;
        internal TextBox txtLossesOfCrYear
        {
            get { return _txtLossesOfCrYear; }
            set { _txtLossesOfCrYear = value; }
        }

        private Label _Label53;
        internal Label Label53
        {
            get { return _Label53; }
            set { _Label53 = value; }
        }

        private Label _Label21;
        internal Label Label21
        {
            get { return _Label21; }
            set { _Label21 = value; }
        }

        private Label _Label62;
        internal Label Label62
        {
            get { return _Label62; }
            set { _Label62 = value; }
        }

        private Label _Label63;
        internal Label Label63
        {
            get { return _Label63; }
            set { _Label63 = value; }
        }

        private Label _Label65;
        internal Label Label65
        {
            get { return _Label65; }
            set { _Label65 = value; }
        }

        private Label _Label66;
        internal Label Label66
        {
            get { return _Label66; }
            set { _Label66 = value; }
        }

        private Label _Label67;
        internal Label Label67
        {
            get { return _Label67; }
            set { _Label67 = value; }
        }

        private Label _Label68;
        internal Label Label68
        {
            get { return _Label68; }
            set { _Label68 = value; }
        }

        private Label _Label69;
        internal Label Label69
        {
            get { return _Label69; }
            set { _Label69 = value; }
        }

        /// <summary>
        /// Exposed tab page.
        /// </summary>
        private TabPage _TabPage17;
        internal TabPage TabPage17
        {
            get { return _TabPage17; }
            set { _TabPage17 = value; }
        }

        private Label _Label70;
        internal Label Label70
        {
            get { return _Label70; }
            set { _Label70 = value; }
        }

        private Label _Label71;
        internal Label Label71
        {
            get { return _Label71; }
            set { _Label71 = value; }
        }

        private Label _Label72;
        internal Label Label72
        {
            get { return _Label72; }
            set { _Label72 = value; }
        }

        private Label _Label73;
        internal Label Label73
        {
            get { return _Label73; }
            set { _Label73 = value; }
        }

        private Label _Label75;
        internal Label Label75
        {
            get { return _Label75; }
            set { _Label75 = value; }
        }

        private Label _Label74;
        internal Label Label74
        {
            get { return _Label74; }
            set { _Label74 = value; }
        }

        private Label _Label76;
        internal Label Label76
        {
            get { return _Label76; }
            set { _Label76 = value; }
        }

        /// <summary>
        /// Tab pages 18 and 19 are exposed.
        /// </summary>
        private TabPage _TabPage18;
        internal TabPage TabPage18
        {
            get { return _TabPage18; }
            set { _TabPage18 = value; }
        }

        private TabPage _TabPage19;
        internal TabPage TabPage19
        {
            get { return _TabPage19; }
            set { _TabPage19 = value; }
        }

        private Label _Label3;
        internal Label Label3
        {
            get { return _Label3; }
            set { _Label3 = value; }
        }

        private Label _Label77;
        internal Label Label77
        {
            get { return _Label77; }
            set { _Label77 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTotalDeductClaim;
        internal TextBox txtTotalDeductClaim
        {
            get { return _txtTotalDeductClaim; }
            set { _txtTotalDeductClaim = value; }
        }

        private Label _Label78;
        internal Label Label78
        {
            get { return _Label78; }
            set { _Label78 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTotalCG;
        internal TextBox txtTotalCG
        {
            get { return _txtTotalCG; }
            set { _txtTotalCG = value; }
        }

        private Label _Label96;
        internal Label Label96
        {
            get { return _Label96; }
            set { _Label96 = value; }
        }

        private Label _Label79;
        internal Label Label79
        {
            get { return _Label79; }
            set { _Label79 = value; }
        }

        private Label _Label108;
        internal Label Label108
        {
            get { return _Label108; }
            set { _Label108 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTotalAdvanceTax;
        internal TextBox txtTotalAdvanceTax
        {
            get { return _txtTotalAdvanceTax; }
            set { _txtTotalAdvanceTax = value; }
        }

        private Label _Label109;
        internal Label Label109
        {
            get { return _Label109; }
            set { _Label109 = value; }
        }

        private Label _Label113;
        internal Label Label113
        {
            get { return _Label113; }
            set { _Label113 = value; }
        }

        private Label _Label114;
        internal Label Label114
        {
            get { return _Label114; }
            set { _Label114 = value; }
        }

        private Label _Label115;
        internal Label Label115
        {
            get { return _Label115; }
            set { _Label115 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboTR;
        internal ComboBox cboTR
        {
            get { return _cboTR; }
            set { _cboTR = value; }
        }

        private Label _Label121;
        internal Label Label121
        {
            get { return _Label121; }
            set { _Label121 = value; }
        }

        private Label _Label120;
        internal Label Label120
        {
            get { return _Label120; }
            set { _Label120 = value; }
        }

        private Label _Label119;
        internal Label Label119
        {
            get { return _Label119; }
            set { _Label119 = value; }
        }

        private Label _Label118;
        internal Label Label118
        {
            get { return _Label118; }
            set { _Label118 = value; }
        }

        private Label _Label117;
        internal Label Label117
        {
            get { return _Label117; }
            set { _Label117 = value; }
        }

        private Label _Label116;
        internal Label Label116
        {
            get { return _Label116; }
            set { _Label116 = value; }
        }

        private Label _Label124;
        internal Label Label124
        {
            get { return _Label124; }
            set { _Label124 = value; }
        }

        private Label _Label125;
        internal Label Label125
        {
            get { return _Label125; }
            set { _Label125 = value; }
        }

        /// <summary>
        /// Two exposed text boxes.
        /// </summary>
        private TextBox _txtTotalLTCG;
        internal TextBox txtTotalLTCG
        {
            get { return _txtTotalLTCG; }
            set { _txtTotalLTCG = value; }
        }

        private Label _Label126;
        internal Label Label126
        {
            get { return _Label126; }
            set { _Label126 = value; }
        }

        private TextBox _txtTotalCGSTCG;
        internal TextBox txtTotalCGSTCG
        {
            get { return _txtTotalCGSTCG; }
            set { _txtTotalCGSTCG = value; }
        }

        private Label _Label127;
        internal Label Label127
        {
            get { return _Label127; }
            set { _Label127 = value; }
        }

        private Label _Label128;
        internal Label Label128
        {
            get { return _Label128; }
            set { _Label128 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTCSPaid;
        internal TextBox txtTCSPaid
        {
            get { return _txtTCSPaid; }
            set { _txtTCSPaid = value; }
        }

        private Label _Label162;
        internal Label Label162
        {
            get { return _Label162; }
            set { _Label162 = value; }
        }

        /// <summary>
        /// Exposed text box; the field name is used as it stands.
        /// </summary>
        private TextBox _txTownedPropertyValue;
        internal TextBox txTownedPropertyValue
        {
            get { return _txTownedPropertyValue; }
            set { _txTownedPropertyValue = value; }
        }

        private Label _Label171;
        internal Label Label171
        {
            get { return _Label171; }
            set { _Label171 = value; }
        }

        /// <summary>
        /// Private-only text box.
        /// </summary>
        private TextBox _txtTotalTCS;

        private Label _Label172;
        internal Label Label172
        {
            get { return _Label172; }
            set { _Label172 = value; }
        }

        private Label _Label173;
        internal Label Label173
        {
            get { return _Label173; }
            set { _Label173 = value; }
        }

        private Label _Label176;
        internal Label Label176
        {
            get { return _Label176; }
            set { _Label176 = value; }
        }

        /// <summary>
        /// Private-only text box.
        /// </summary>
        private TextBox _txtSITAXTotal;

        /// <summary>
        /// Private spread control with an exposed sheet.
        /// </summary>
        private FpSpread _sprValidation;

        private SheetView _sprValidation_Sheet1;
        internal SheetView sprValidation_Sheet1
        {
            get { return _sprValidation_Sheet1; }
            set { _sprValidation_Sheet1 = value; }
        }

        private Label _Label199;
        internal Label Label199
        {
            get { return _Label199; }
            set { _Label199 = value; }
        }

        /// <summary>
        /// Private spread control with an exposed sheet.
        /// </summary>
        private FpSpread _sprTDS26QB;

        private SheetView _sprTDS26QB_Sheet1;
        internal SheetView sprTDS26QB_Sheet1
        {
            get { return _sprTDS26QB_Sheet1; }
            set { _sprTDS26QB_Sheet1 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtSellerTDS;

        private Label _Label197;
        internal Label Label197
        {
            get { return _Label197; }
            set { _Label197 = value; }
        }

        /// <summary>
        /// Nine picture boxes held privately, with no wrappers. A PictureBox cannot take keyboard
        /// focus, so any action hung on its Click event is reachable by mouse only.
        /// </summary>
        private PictureBox _picValidateJson;

        private PictureBox _PicPrint;

        private PictureBox _PicFillFrmComputation;

        private PictureBox _PicValidateData;

        private PictureBox _PicUploadReturn;

        private PictureBox _PicImportJson;

        private PictureBox _PicGenerateJson;

        private PictureBox _PicPreview;

        private PictureBox _PicSave;

        /// <summary>
        /// Two exposed text boxes.
        /// </summary>
        private TextBox _txtIntermediaryCity;
        internal TextBox txtIntermediaryCity
        {
            get { return _txtIntermediaryCity; }
            set { _txtIntermediaryCity = value; }
        }

        private TextBox _txtIntemediaryName;
        internal TextBox txtIntemediaryName
        {
            get { return _txtIntemediaryName; }
            set { _txtIntemediaryName = value; }
        }

        /// <summary>
        /// Checked is true for both the Checked and the Indeterminate state; CheckState tells the
        /// two apart when ThreeState is on.
        /// </summary>
        private CheckBox _chkERI;
        internal CheckBox chkERI
        {
            get { return _chkERI; }
            set { _chkERI = value; }
        }

        /// <summary>
        /// Masked date box exposed through a wrapper.
        /// </summary>
        private MaskedTextBox _mskNoticeDate;
        internal MaskedTextBox mskNoticeDate
        {
            get { return _mskNoticeDate; }
            set { _mskNoticeDate = value; }
        }

        private Label _Label204;
        internal Label Label204
        {
            get { return _Label204; }
            set { _Label204 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprCGSetOffLOsses;

        private SheetView _sprCGSetOffLOsses_Sheet1;
        internal SheetView sprCGSetOffLOsses_Sheet1
        {
            get { return _sprCGSetOffLOsses_Sheet1; }
            set { _sprCGSetOffLOsses_Sheet1 = value; }
        }

        /// <summary>
        /// Another private picture box, reachable by mouse only.
        /// </summary>
        private PictureBox _PicNonEReturnAckno;

        /// <summary>
        /// Private-only text box.
        /// </summary>
        private TextBox _txtAadharNo;

        private Label _Label207;
        internal Label Label207
        {
            get { return _Label207; }
            set { _Label207 = value; }
        }

        /// <summary>
        /// sprSchBA and sprOS2 each keep the control private and expose the sheet.
        /// </summary>
        private FpSpread _sprSchBA;

        private SheetView _sprSchBA_Sheet1;
        internal SheetView sprSchBA_Sheet1
        {
            get { return _sprSchBA_Sheet1; }
            set { _sprSchBA_Sheet1 = value; }
        }

        private FpSpread _sprOS2;

        private SheetView _sprOS2_Sheet1;
        internal SheetView sprOS2_Sheet1
        {
            get { return _sprOS2_Sheet1; }
            set { _sprOS2_Sheet1 = value; }
        }

        private Label _Label209;
        internal Label Label209
        {
            get { return _Label209; }
            set { _Label209 = value; }
        }

        private Label _Label234;
        internal Label Label234
        {
            get { return _Label234; }
            set { _Label234 = value; }
        }

        /// <summary>
        /// Three private-only text boxes.
        /// </summary>
        private TextBox _txtDTAA;

        private TextBox _txtNetAgriIncome;

        private TextBox _txtUnabsorbedAgriIncome;

        private Label _Label210;
        internal Label Label210
        {
            get { return _Label210; }
            set { _Label210 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtExpenditureIncome;

        private Label _Label211;
        internal Label Label211
        {
            get { return _Label211; }
            set { _Label211 = value; }
        }

        private Label _Label212;
        internal Label Label212
        {
            get { return _Label212; }
            set { _Label212 = value; }
        }

        private Label _Label189;
        internal Label Label189
        {
            get { return _Label189; }
            set { _Label189 = value; }
        }

        /// <summary>
        /// sprSTCG and sprLTCG keep their controls private and expose their sheets.
        /// </summary>
        private FpSpread _sprSTCG;

        private SheetView _sprSTCG_Sheet1;
        internal SheetView sprSTCG_Sheet1
        {
            get { return _sprSTCG_Sheet1; }
            set { _sprSTCG_Sheet1 = value; }
        }

        private FpSpread _sprLTCG;

        private SheetView _sprLTCG_Sheet1;
        internal SheetView sprLTCG_Sheet1
        {
            get { return _sprLTCG_Sheet1; }
            set { _sprLTCG_Sheet1 = value; }
        }

        /// <summary>
        /// Each exposed panel below is declared with a private button and a private spread of
        /// related name. A panel hides all of its children when its Visible is false, but these
        /// declarations do not place the button or spread inside it.
        /// </summary>
        private Panel _pnlSTCG1;
        internal Panel pnlSTCG1
        {
            get { return _pnlSTCG1; }
            set { _pnlSTCG1 = value; }
        }

        /// <summary>
        /// Private button with no wrapper.
        /// </summary>
        private Button _btnSTCG1;

        /// <summary>
        /// Private spread control; its sheet is exposed below.
        /// </summary>
        private FpSpread _sprSTCG1;

        private SheetView _sprSTCG1_Sheet1;
        internal SheetView sprSTCG1_Sheet1
        {
            get { return _sprSTCG1_Sheet1; }
            set { _sprSTCG1_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed panel.
        /// </summary>
        private Panel _pnlSTCG2;
        internal Panel pnlSTCG2
        {
            get { return _pnlSTCG2; }
            set { _pnlSTCG2 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprSTCG2;

        private SheetView _sprSTCG2_Sheet1;
        internal SheetView sprSTCG2_Sheet1
        {
            get { return _sprSTCG2_Sheet1; }
            set { _sprSTCG2_Sheet1 = value; }
        }

        /// <summary>
        /// Private button.
        /// </summary>
        private Button _btnSTCG2;

        /// <summary>
        /// Exposed panel.
        /// </summary>
        private Panel _pnlLTCG7;
        internal Panel pnlLTCG7
        {
            get { return _pnlLTCG7; }
            set { _pnlLTCG7 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprDeduct7;

        private SheetView _sprDeduct7_Sheet1;
        internal SheetView sprDeduct7_Sheet1
        {
            get { return _sprDeduct7_Sheet1; }
            set { _sprDeduct7_Sheet1 = value; }
        }

        /// <summary>
        /// Private button.
        /// </summary>
        private Button _btnLTCG7;

        /// <summary>
        /// Exposed panel.
        /// </summary>
        private Panel _pnlLTCG8;
        internal Panel pnlLTCG8
        {
            get { return _pnlLTCG8; }
            set { _pnlLTCG8 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprDeduct8;

        private SheetView _sprDeduct8_Sheet1;
        internal SheetView sprDeduct8_Sheet1
        {
            get { return _sprDeduct8_Sheet1; }
            set { _sprDeduct8_Sheet1 = value; }
        }

        /// <summary>
        /// Private buttons _btnLTCG8 and _btnTenantDetails; the tenant group box below is exposed
        /// separately.
        /// </summary>
        private Button _btnLTCG8;

        private Button _btnTenantDetails;

        /// <summary>
        /// Exposed group box. Hiding it hides every control placed inside it.
        /// </summary>
        private GroupBox _grbTenant;
        internal GroupBox grbTenant
        {
            get { return _grbTenant; }
            set { _grbTenant = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprTenantDetails;

        private SheetView _sprTenantDetails_Sheet1;
        internal SheetView sprTenantDetails_Sheet1
        {
            get { return _sprTenantDetails_Sheet1; }
            set { _sprTenantDetails_Sheet1 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprHouseProperty;

        private SheetView _sprHouseProperty_Sheet1;
        internal SheetView sprHouseProperty_Sheet1
        {
            get { return _sprHouseProperty_Sheet1; }
            set { _sprHouseProperty_Sheet1 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprITR2SchFAG;

        private SheetView _sprITR2SchFAG_Sheet1;
        internal SheetView sprITR2SchFAG_Sheet1
        {
            get { return _sprITR2SchFAG_Sheet1; }
            set { _sprITR2SchFAG_Sheet1 = value; }
        }

        private Label _Label174;
        internal Label Label174
        {
            get { return _Label174; }
            set { _Label174 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTotalDeductionAllowable;

        private Label _Label200;
        internal Label Label200
        {
            get { return _Label200; }
            set { _Label200 = value; }
        }

        private Label _Label198;
        internal Label Label198
        {
            get { return _Label198; }
            set { _Label198 = value; }
        }

        /// <summary>
        /// A ContextMenuStrip appears on right-click only for controls whose ContextMenuStrip
        /// property refers to it. The menu itself is exposed, while its four items below are
        /// private.
        /// </summary>
        private ContextMenuStrip _mnuOption;
        internal ContextMenuStrip mnuOption
        {
            get { return _mnuOption; }
            set { _mnuOption = value; }
        }

        /// <summary>
        /// Private menu items; each raises Click when chosen, whether by mouse or keyboard.
        /// </summary>
        private ToolStripMenuItem _mnuInsertRow;

        private ToolStripMenuItem _mnuDeleteRow;

        private ToolStripMenuItem _mnuPreview;

        private ToolStripMenuItem _mnuPrint;

        /// <summary>
        /// Private label with no wrapper.
        /// </summary>
        private Label _Label112;

        private Label _Label141;
        internal Label Label141
        {
            get { return _Label141; }
            set { _Label141 = value; }
        }

        /// <summary>
        /// Two exposed text boxes.
        /// </summary>
        private TextBox _txtSchPTIIncome;
        internal TextBox txtSchPTIIncome
        {
            get { return _txtSchPTIIncome; }
            set { _txtSchPTIIncome = value; }
        }

        private TextBox _txtSchPTITDS;
        internal TextBox txtSchPTITDS
        {
            get { return _txtSchPTITDS; }
            set { _txtSchPTITDS = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprPTI;

        private SheetView _sprPTI_Sheet1;
        internal SheetView sprPTI_Sheet1
        {
            get { return _sprPTI_Sheet1; }
            set { _sprPTI_Sheet1 = value; }
        }

        private Label _Label179;
        internal Label Label179
        {
            get { return _Label179; }
            set { _Label179 = value; }
        }

        private Label _Label287;
        internal Label Label287
        {
            get { return _Label287; }
            set { _Label287 = value; }
        }

        private Label _Label286;
        internal Label Label286
        {
            get { return _Label286; }
            set { _Label286 = value; }
        }

        private Label _Label289;
        internal Label Label289
        {
            get { return _Label289; }
            set { _Label289 = value; }
        }

        private Label _Label285;
        internal Label Label285
        {
            get { return _Label285; }
            set { _Label285 = value; }
        }

        private Label _Label282;
        internal Label Label282
        {
            get { return _Label282; }
            set { _Label282 = value; }
        }

        private Label _Label281;
        internal Label Label281
        {
            get { return _Label281; }
            set { _Label281 = value; }
        }

        /// <summary>
        /// Private label with no wrapper, unlike its neighbours.
        /// </summary>
        private Label _Label280;

        private Label _Label279;
        internal Label Label279
        {
            get { return _Label279; }
            set { _Label279 = value; }
        }

        private Label _Label284;
        internal Label Label284
        {
            get { return _Label284; }
            set { _Label284 = value; }
        }

        private Label _Label132;
        internal Label Label132
        {
            get { return _Label132; }
            set { _Label132 = value; }
        }

        /// <summary>
        /// Private label with no wrapper.
        /// </summary>
        private Label _lblDITLogin;

        /// <summary>
        /// Two private text boxes.
        /// </summary>
        private TextBox _txtTotSurcharge;

        private TextBox _txtSurcharge25per;

        private Label _Label202;
        internal Label Label202
        {
            get { return _Label202; }
            set { _Label202 = value; }
        }

        private Label _Label213;
        internal Label Label213
        {
            get { return _Label213; }
            set { _Label213 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtIncomePat;
        internal TextBox txtIncomePat
        {
            get { return _txtIncomePat; }
            set { _txtIncomePat = value; }
        }

        private Label _Label214;
        internal Label Label214
        {
            get { return _Label214; }
            set { _Label214 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtDividendIncome;
        internal TextBox txtDividendIncome
        {
            get { return _txtDividendIncome; }
            set { _txtDividendIncome = value; }
        }

        private Label _Label215;
        internal Label Label215
        {
            get { return _Label215; }
            set { _Label215 = value; }
        }

        private Label _Label216;
        internal Label Label216
        {
            get { return _Label216; }
            set { _Label216 = value; }
        }

        private Label _Label217;
        internal Label Label217
        {
            get { return _Label217; }
            set { _Label217 = value; }
        }

        private Label _Label223;
        internal Label Label223
        {
            get { return _Label223; }
            set { _Label223 = value; }
        }

        private Label _Label224;
        internal Label Label224
        {
            get { return _Label224; }
            set { _Label224 = value; }
        }

        private Label _Label228;
        internal Label Label228
        {
            get { return _Label228; }
            set { _Label228 = value; }
        }

        private Label _Label229;
        internal Label Label229
        {
            get { return _Label229; }
            set { _Label229 = value; }
        }

        private Label _Label230;
        internal Label Label230
        {
            get { return _Label230; }
            set { _Label230 = value; }
        }

        private Label _Label237;
        internal Label Label237
        {
            get { return _Label237; }
            set { _Label237 = value; }
        }

        private Label _Label238;
        internal Label Label238
        {
            get { return _Label238; }
            set { _Label238 = value; }
        }

        private Label _Label239;
        internal Label Label239
        {
            get { return _Label239; }
            set { _Label239 = value; }
        }

        private Label _Label240;
        internal Label Label240
        {
            get { return _Label240; }
            set { _Label240 = value; }
        }

        private Label _Label241;
        internal Label Label241
        {
            get { return _Label241; }
            set { _Label241 = value; }
        }

        private Label _Label242;
        internal Label Label242
        {
            get { return _Label242; }
            set { _Label242 = value; }
        }

        private Label _Label243;
        internal Label Label243
        {
            get { return _Label243; }
            set { _Label243 = value; }
        }

        private Label _Label244;
        internal Label Label244
        {
            get { return _Label244; }
            set { _Label244 = value; }
        }

        private Label _Label245;
        internal Label Label245
        {
            get { return _Label245; }
            set { _Label245 = value; }
        }

        /// <summary>
        /// Three exposed text boxes with generic numbered names.
        /// </summary>
        private TextBox _TextBox12;
        internal TextBox TextBox12
        {
            get { return _TextBox12; }
            set { _TextBox12 = value; }
        }

        private TextBox _TextBox13;
        internal TextBox TextBox13
        {
            get { return _TextBox13; }
            set { _TextBox13 = value; }
        }

        private TextBox _TextBox14;
        internal TextBox TextBox14
        {
            get { return _TextBox14; }
            set { _TextBox14 = value; }
        }

        private Label _Label246;
        internal Label Label246
        {
            get { return _Label246; }
            set { _Label246 = value; }
        }

        private Label _Label247;
        internal Label Label247
        {
            get { return _Label247; }
            set { _Label247 = value; }
        }

        private Label _Label248;
        internal Label Label248
        {
            get { return _Label248; }
            set { _Label248 = value; }
        }

        private Label _Label249;
        internal Label Label249
        {
            get { return _Label249; }
            set { _Label249 = value; }
        }

        private Label _Label250;
        internal Label Label250
        {
            get { return _Label250; }
            set { _Label250 = value; }
        }

        private Label _Label251;
        internal Label Label251
        {
            get { return _Label251; }
            set { _Label251 = value; }
        }

        private Label _Label252;
        internal Label Label252
        {
            get { return _Label252; }
            set { _Label252 = value; }
        }

        private Label _Label253;
        internal Label Label253
        {
            get { return _Label253; }
            set { _Label253 = value; }
        }

        private Label _Label254;
        internal Label Label254
        {
            get { return _Label254; }
            set { _Label254 = value; }
        }

        private Label _Label255;
        internal Label Label255
        {
            get { return _Label255; }
            set { _Label255 = value; }
        }

        private Label _Label256;
        internal Label Label256
        {
            get { return _Label256; }
            set { _Label256 = value; }
        }

        private Label _Label257;
        internal Label Label257
        {
            get { return _Label257; }
            set { _Label257 = value; }
        }

        private Label _Label258;
        internal Label Label258
        {
            get { return _Label258; }
            set { _Label258 = value; }
        }

        private Label _Label259;
        internal Label Label259
        {
            get { return _Label259; }
            set { _Label259 = value; }
        }

        private Label _Label260;
        internal Label Label260
        {
            get { return _Label260; }
            set { _Label260 = value; }
        }

        private Label _Label261;
        internal Label Label261
        {
            get { return _Label261; }
            set { _Label261 = value; }
        }

        private Label _Label262;
        internal Label Label262
        {
            get { return _Label262; }
            set { _Label262 = value; }
        }

        private Label _Label263;
        internal Label Label263
        {
            get { return _Label263; }
            set { _Label263 = value; }
        }

        private Label _Label264;
        internal Label Label264
        {
            get { return _Label264; }
            set { _Label264 = value; }
        }

        private Label _Label265;
        internal Label Label265
        {
            get { return _Label265; }
            set { _Label265 = value; }
        }

        private Label _Label266;
        internal Label Label266
        {
            get { return _Label266; }
            set { _Label266 = value; }
        }

        private Label _Label267;
        internal Label Label267
        {
            get { return _Label267; }
            set { _Label267 = value; }
        }

        private Label _Label268;
        internal Label Label268
        {
            get { return _Label268; }
            set { _Label268 = value; }
        }

        private Label _Label269;
        internal Label Label269
        {
            get { return _Label269; }
            set { _Label269 = value; }
        }

        private Label _Label270;
        internal Label Label270
        {
            get { return _Label270; }
            set { _Label270 = value; }
        }

        private Label _Label271;
        internal Label Label271
        {
            get { return _Label271; }
            set { _Label271 = value; }
        }

        private Label _Label272;
        internal Label Label272
        {
            get { return _Label272; }
            set { _Label272 = value; }
        }

        private Label _Label273;
        internal Label Label273
        {
            get { return _Label273; }
            set { _Label273 = value; }
        }

        private Label _Label274;
        internal Label Label274
        {
            get { return _Label274; }
            set { _Label274 = value; }
        }

        private Label _Label275;
        internal Label Label275
        {
            get { return _Label275; }
            set { _Label275 = value; }
        }

        private Label _Label276;
        internal Label Label276
        {
            get { return _Label276; }
            set { _Label276 = value; }
        }

        private Label _Label277;
        internal Label Label277
        {
            get { return _Label277; }
            set { _Label277 = value; }
        }

        private Label _Label278;
        internal Label Label278
        {
            get { return _Label278; }
            set { _Label278 = value; }
        }

        private Label _Label283;
        internal Label Label283
        {
            get { return _Label283; }
            set { _Label283 = value; }
        }

        private Label _Label288;
        internal Label Label288
        {
            get { return _Label288; }
            set { _Label288 = value; }
        }

        private Label _Label290;
        internal Label Label290
        {
            get { return _Label290; }
            set { _Label290 = value; }
        }

        private Label _Label291;
        internal Label Label291
        {
            get { return _Label291; }
            set { _Label291 = value; }
        }

        private Label _Label292;
        internal Label Label292
        {
            get { return _Label292; }
            set { _Label292 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtScheduleAL;
        internal TextBox txtScheduleAL
        {
            get { return _txtScheduleAL; }
            set { _txtScheduleAL = value; }
        }

        private Label _Label296;
        internal Label Label296
        {
            get { return _Label296; }
            set { _Label296 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprImmovableAsset;

        private SheetView _sprImmovableAsset_Sheet1;
        internal SheetView sprImmovableAsset_Sheet1
        {
            get { return _sprImmovableAsset_Sheet1; }
            set { _sprImmovableAsset_Sheet1 = value; }
        }

        /// <summary>
        /// Spread control and sheet both exposed.
        /// </summary>
        private FpSpread _sprSchAL17;
        internal FpSpread sprSchAL17
        {
            get { return _sprSchAL17; }
            set { _sprSchAL17 = value; }
        }

        private SheetView _sprSchAL17_Sheet1;
        internal SheetView sprSchAL17_Sheet1
        {
            get { return _sprSchAL17_Sheet1; }
            set { _sprSchAL17_Sheet1 = value; }
        }

        private Label _Label300;
        internal Label Label300
        {
            get { return _Label300; }
            set { _Label300 = value; }
        }

        private Label _Label301;
        internal Label Label301
        {
            get { return _Label301; }
            set { _Label301 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtInt234F;

        /// <summary>
        /// Spread control and sheet both exposed.
        /// </summary>
        private FpSpread _sprSetOffCY;
        internal FpSpread sprSetOffCY
        {
            get { return _sprSetOffCY; }
            set { _sprSetOffCY = value; }
        }

        private SheetView _sprSetOffCY_Sheet1;
        internal SheetView sprSetOffCY_Sheet1
        {
            get { return _sprSetOffCY_Sheet1; }
            set { _sprSetOffCY_Sheet1 = value; }
        }

        private Label _Label299;
        internal Label Label299
        {
            get { return _Label299; }
            set { _Label299 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprBankForeign;

        private SheetView _sprBankForeign_Sheet1;
        internal SheetView sprBankForeign_Sheet1
        {
            get { return _sprBankForeign_Sheet1; }
            set { _sprBankForeign_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed text box; as a string it keeps any letters or leading zeros typed into it.
        /// </summary>
        private TextBox _txtZipCode;
        internal TextBox txtZipCode
        {
            get { return _txtZipCode; }
            set { _txtZipCode = value; }
        }

        private Label _Label302;
        internal Label Label302
        {
            get { return _Label302; }
            set { _Label302 = value; }
        }

        /// <summary>
        /// Exposed combo box. SelectedIndex is -1 until a choice is made.
        /// </summary>
        private ComboBox _cboBenefitUs115HFlg;
        internal ComboBox cboBenefitUs115HFlg
        {
            get { return _cboBenefitUs115HFlg; }
            set { _cboBenefitUs115HFlg = value; }
        }

        private Label _Label304;
        internal Label Label304
        {
            get { return _Label304; }
            set { _Label304 = value; }
        }

        private Label _Label142;
        internal Label Label142
        {
            get { return _Label142; }
            set { _Label142 = value; }
        }

        private Label _Label164;
        internal Label Label164
        {
            get { return _Label164; }
            set { _Label164 = value; }
        }

        /// <summary>
        /// Four private text boxes, from _txtOSDed59 through _txtOSDed58RaceHor.
        /// </summary>
        private TextBox _txtOSDed59;

        private TextBox _txtOSDed58;

        private Label _Label165;
        internal Label Label165
        {
            get { return _Label165; }
            set { _Label165 = value; }
        }

        private TextBox _txtOSDed59RaceHor;

        private TextBox _txtOSDed58RaceHor;

        private Label _Label167;
        internal Label Label167
        {
            get { return _Label167; }
            set { _Label167 = value; }
        }

        private Label _Label168;
        internal Label Label168
        {
            get { return _Label168; }
            set { _Label168 = value; }
        }

        /// <summary>
        /// Two exposed text boxes for country codes, kept separate from the mobile number fields.
        /// </summary>
        private TextBox _txtMobileNoCountryCode1;
        internal TextBox txtMobileNoCountryCode1
        {
            get { return _txtMobileNoCountryCode1; }
            set { _txtMobileNoCountryCode1 = value; }
        }

        private TextBox _txtMobileNoCountryCode2;
        internal TextBox txtMobileNoCountryCode2
        {
            get { return _txtMobileNoCountryCode2; }
            set { _txtMobileNoCountryCode2 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtSTCGSpecialRateDTAA;

        private Label _Label169;
        internal Label Label169
        {
            get { return _Label169; }
            set { _Label169 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprOtherAllowanceDetails;

        private SheetView _sprOtherAllowanceDetails_Sheet1;
        internal SheetView sprOtherAllowanceDetails_Sheet1
        {
            get { return _sprOtherAllowanceDetails_Sheet1; }
            set { _sprOtherAllowanceDetails_Sheet1 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTotalOtherAllowance;

        private Label _Label201;
        internal Label Label201
        {
            get { return _Label201; }
            set { _Label201 = value; }
        }

        /// <summary>
        /// Private text box, while the three text boxes after it are exposed.
        /// </summary>
        private TextBox _txtSTCGSpecialRateIndiaDTAA;

        private TextBox _txtSTCGNotChargeableToTaxDTAA;
        internal TextBox txtSTCGNotChargeableToTaxDTAA
        {
            get { return _txtSTCGNotChargeableToTaxDTAA; }
            set { _txtSTCGNotChargeableToTaxDTAA = value; }
        }

        private Label _Label205;
        internal Label Label205
        {
            get { return _Label205; }
            set { _Label205 = value; }
        }

        private TextBox _txtTotalSTCGDTAA;
        internal TextBox txtTotalSTCGDTAA
        {
            get { return _txtTotalSTCGDTAA; }
            set { _txtTotalSTCGDTAA = value; }
        }

        private Label _Label305;
        internal Label Label305
        {
            get { return _Label305; }
            set { _Label305 = value; }
        }

        private TextBox _txtLTCGSpecialRateIndiaDTAA;
        internal TextBox txtLTCGSpecialRateIndiaDTAA
        {
            get { return _txtLTCGSpecialRateIndiaDTAA; }
            set { _txtLTCGSpecialRateIndiaDTAA = value; }
        }

        private Label _Label308;
        internal Label Label308
        {
            get { return _Label308; }
            set { _Label308 = value; }
        }

        private TextBox _txtLTCGNotChargeableTaxDTAA;
        internal TextBox txtLTCGNotChargeableTaxDTAA
        {
            get { return _txtLTCGNotChargeableTaxDTAA; }
            set { _txtLTCGNotChargeableTaxDTAA = value; }
        }

        private Label _Label307;
        internal Label Label307
        {
            get { return _Label307; }
            set { _Label307 = value; }
        }

        /// <summary>
        /// Deduction spreads from here on keep the control private, expose the sheet, and are each
        /// followed by a private text box with a matching name.
        /// </summary>
        private FpSpread _sprCGDeduction54;

        private SheetView _sprCGDeduction54_Sheet1;
        internal SheetView sprCGDeduction54_Sheet1
        {
            get { return _sprCGDeduction54_Sheet1; }
            set { _sprCGDeduction54_Sheet1 = value; }
        }

        private Label _Label309;
        internal Label Label309
        {
            get { return _Label309; }
            set { _Label309 = value; }
        }

        private Label _Label143;
        internal Label Label143
        {
            get { return _Label143; }
            set { _Label143 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTotalDeduction54;

        private Label _Label311;
        internal Label Label311
        {
            get { return _Label311; }
            set { _Label311 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprCGDeduction54B;

        private SheetView _sprCGDeduction54B_Sheet1;
        internal SheetView sprCGDeduction54B_Sheet1
        {
            get { return _sprCGDeduction54B_Sheet1; }
            set { _sprCGDeduction54B_Sheet1 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTotalDeduction54B;

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprCGDeduction54EC;

        private SheetView _sprCGDeduction54EC_Sheet1;
        internal SheetView sprCGDeduction54EC_Sheet1
        {
            get { return _sprCGDeduction54EC_Sheet1; }
            set { _sprCGDeduction54EC_Sheet1 = value; }
        }

        private Label _Label313;
        internal Label Label313
        {
            get { return _Label313; }
            set { _Label313 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTotalDeduction54EC;

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprCGDeduction54F;

        private SheetView _sprCGDeduction54F_Sheet1;
        internal SheetView sprCGDeduction54F_Sheet1
        {
            get { return _sprCGDeduction54F_Sheet1; }
            set { _sprCGDeduction54F_Sheet1 = value; }
        }

        private Label _Label317;
        internal Label Label317
        {
            get { return _Label317; }
            set { _Label317 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTotalDeduction54F;

        private Label _Label321;
        internal Label Label321
        {
            get { return _Label321; }
            set { _Label321 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprCGDeduction115F;

        private SheetView _sprCGDeduction115F_Sheet1;
        internal SheetView sprCGDeduction115F_Sheet1
        {
            get { return _sprCGDeduction115F_Sheet1; }
            set { _sprCGDeduction115F_Sheet1 = value; }
        }

        private Label _Label323;
        internal Label Label323
        {
            get { return _Label323; }
            set { _Label323 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTotalDeduction115F;

        private Label _Label327;
        internal Label Label327
        {
            get { return _Label327; }
            set { _Label327 = value; }
        }

        private Label _Label326;
        internal Label Label326
        {
            get { return _Label326; }
            set { _Label326 = value; }
        }

        private Label _Label325;
        internal Label Label325
        {
            get { return _Label325; }
            set { _Label325 = value; }
        }

        private Label _Label324;
        internal Label Label324
        {
            get { return _Label324; }
            set { _Label324 = value; }
        }

        private Label _Label331;
        internal Label Label331
        {
            get { return _Label331; }
            set { _Label331 = value; }
        }

        /// <summary>
        /// Text boxes from here down come in pairs named Allowable and Amt for each numbered code.
        /// Both members of every pair are private, so reading or writing them needs code inside
        /// this class.
        /// </summary>
        private TextBox _txt80CCD1BAllowable;

        private TextBox _txt80CCD1BAmt;

        private Label _Label330;
        internal Label Label330
        {
            get { return _Label330; }
            set { _Label330 = value; }
        }

        /// <summary>
        /// Private text box pair.
        /// </summary>
        private TextBox _txt80CCD1EmployeeAllowable;

        private TextBox _txt80CCD1EmployeeAmt;

        private Label _Label329;
        internal Label Label329
        {
            get { return _Label329; }
            set { _Label329 = value; }
        }

        /// <summary>
        /// Private text box pair.
        /// </summary>
        private TextBox _txt80CCCAllowable;

        private TextBox _txt80CCCAmt;

        private Label _Label328;
        internal Label Label328
        {
            get { return _Label328; }
            set { _Label328 = value; }
        }

        /// <summary>
        /// Private text box pair.
        /// </summary>
        private TextBox _txt80CAllowable;

        private TextBox _txt80CAmt;

        private Label _Label333;
        internal Label Label333
        {
            get { return _Label333; }
            set { _Label333 = value; }
        }

        /// <summary>
        /// Private text box pairs, each Allowable box declared before its Amt box.
        /// </summary>
        private TextBox _txt80CCD2EmployerAllowable;

        private TextBox _txt80CCD2EmployerAmt;

        private TextBox _txt80DAllowable;

        private TextBox _txt80DAmt;

        private TextBox _txt80DDAllowable;

        private TextBox _txt80DDAmt;

        /// <summary>
        /// Exposed combo box declared next to the private 80DD pair.
        /// </summary>
        private ComboBox _cbo80DDType;
        internal ComboBox cbo80DDType
        {
            get { return _cbo80DDType; }
            set { _cbo80DDType = value; }
        }

        private Label _Label337;
        internal Label Label337
        {
            get { return _Label337; }
            set { _Label337 = value; }
        }

        /// <summary>
        /// Private text box pair.
        /// </summary>
        private TextBox _txt80EAllowable;

        private TextBox _txt80EAmt;

        private Label _Label339;
        internal Label Label339
        {
            get { return _Label339; }
            set { _Label339 = value; }
        }

        /// <summary>
        /// Private text box pair, declared before its exposed type combo.
        /// </summary>
        private TextBox _txt80DDBAllowable;

        private TextBox _txt80DDBAmt;

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cbo80DDBType;
        internal ComboBox cbo80DDBType
        {
            get { return _cbo80DDBType; }
            set { _cbo80DDBType = value; }
        }

        private Label _Label338;
        internal Label Label338
        {
            get { return _Label338; }
            set { _Label338 = value; }
        }

        /// <summary>
        /// Private text box pair.
        /// </summary>
        private TextBox _txt80EEAllowable;

        private TextBox _txt80EEAmt;

        private Label _Label340;
        internal Label Label340
        {
            get { return _Label340; }
            set { _Label340 = value; }
        }

        /// <summary>
        /// Private text box pair.
        /// </summary>
        private TextBox _txt80GGAllowable;

        private TextBox _txt80GGAmt;

        private Label _Label342;
        internal Label Label342
        {
            get { return _Label342; }
            set { _Label342 = value; }
        }

        /// <summary>
        /// Private text box pair.
        /// </summary>
        private TextBox _txt80GAllowable;

        private TextBox _txt80GAmt;

        private Label _Label341;
        internal Label Label341
        {
            get { return _Label341; }
            set { _Label341 = value; }
        }

        /// <summary>
        /// Private text box pair.
        /// </summary>
        private TextBox _txt80GGCAllowable;

        private TextBox _txt80GGCAmt;

        private Label _Label344;
        internal Label Label344
        {
            get { return _Label344; }
            set { _Label344 = value; }
        }

        /// <summary>
        /// Private text box pair.
        /// </summary>
        private TextBox _txt80GGAAllowable;

        private TextBox _txt80GGAAmt;

        private Label _Label343;
        internal Label Label343
        {
            get { return _Label343; }
            set { _Label343 = value; }
        }

        private Label _Label347;
        internal Label Label347
        {
            get { return _Label347; }
            set { _Label347 = value; }
        }

        /// <summary>
        /// Private text box pair.
        /// </summary>
        private TextBox _txt80QQBAllowable;

        private TextBox _txt80QQBAmt;

        private Label _Label346;
        internal Label Label346
        {
            get { return _Label346; }
            set { _Label346 = value; }
        }

        private Label _Label345;
        internal Label Label345
        {
            get { return _Label345; }
            set { _Label345 = value; }
        }

        /// <summary>
        /// Private text box pairs for 80RRB and 80U.
        /// </summary>
        private TextBox _txt80RRBAllowable;

        private TextBox _txt80RRBAmt;

        private TextBox _txt80UAllowable;

        private TextBox _txt80UAmt;

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cbo80UType;
        internal ComboBox cbo80UType
        {
            get { return _cbo80UType; }
            set { _cbo80UType = value; }
        }

        private Label _Label349;
        internal Label Label349
        {
            get { return _Label349; }
            set { _Label349 = value; }
        }

        /// <summary>
        /// Private text box pair.
        /// </summary>
        private TextBox _txt80TTAAllowable;

        private TextBox _txt80TTAAmt;

        private Label _Label348;
        internal Label Label348
        {
            get { return _Label348; }
            set { _Label348 = value; }
        }

        private Label _Label180;
        internal Label Label180
        {
            get { return _Label180; }
            set { _Label180 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprOtherExemptDetails;

        private SheetView _sprOtherExemptDetails_Sheet1;
        internal SheetView sprOtherExemptDetails_Sheet1
        {
            get { return _sprOtherExemptDetails_Sheet1; }
            set { _sprOtherExemptDetails_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboCapacity;
        internal ComboBox cboCapacity
        {
            get { return _cboCapacity; }
            set { _cboCapacity = value; }
        }

        private Label _Label350;
        internal Label Label350
        {
            get { return _Label350; }
            set { _Label350 = value; }
        }

        private Label _Label297;
        internal Label Label297
        {
            get { return _Label297; }
            set { _Label297 = value; }
        }

        private Label _Label177;
        internal Label Label177
        {
            get { return _Label177; }
            set { _Label177 = value; }
        }

        private Label _Label138;
        internal Label Label138
        {
            get { return _Label138; }
            set { _Label138 = value; }
        }

        /// <summary>
        /// Five private text boxes.
        /// </summary>
        private TextBox _txtOSotherinterest;

        private TextBox _txtOSTaxRefund;

        private TextBox _txtOSTermDeposit;

        private TextBox _txtOSbnksaving;

        private TextBox _txtSIincTot;

        /// <summary>
        /// Private button with no wrapper.
        /// </summary>
        private Button _btnSaveToComputation;

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboSubResident;
        internal ComboBox cboSubResident
        {
            get { return _cboSubResident; }
            set { _cboSubResident = value; }
        }

        private Label _Label351;
        internal Label Label351
        {
            get { return _Label351; }
            set { _Label351 = value; }
        }

        private Label _Label352;
        internal Label Label352
        {
            get { return _Label352; }
            set { _Label352 = value; }
        }

        private Label _Label354;
        internal Label Label354
        {
            get { return _Label354; }
            set { _Label354 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtNonResTIN;
        internal TextBox txtNonResTIN
        {
            get { return _txtNonResTIN; }
            set { _txtNonResTIN = value; }
        }

        private Label _Label353;
        internal Label Label353
        {
            get { return _Label353; }
            set { _Label353 = value; }
        }

        /// <summary>
        /// Exposed group box. Its Visible and Enabled settings pass down to any controls placed in
        /// it.
        /// </summary>
        private GroupBox _grbnonResident;
        internal GroupBox grbnonResident
        {
            get { return _grbnonResident; }
            set { _grbnonResident = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtNonResPeriod;
        internal TextBox txtNonResPeriod
        {
            get { return _txtNonResPeriod; }
            set { _txtNonResPeriod = value; }
        }

        private Label _Label355;
        internal Label Label355
        {
            get { return _Label355; }
            set { _Label355 = value; }
        }

        private Label _Label356;
        internal Label Label356
        {
            get { return _Label356; }
            set { _Label356 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtNonResTIN2;
        internal TextBox txtNonResTIN2
        {
            get { return _txtNonResTIN2; }
            set { _txtNonResTIN2 = value; }
        }

        private Label _Label357;
        internal Label Label357
        {
            get { return _Label357; }
            set { _Label357 = value; }
        }

        /// <summary>
        /// sprDirector and sprUnlisted keep their controls private and expose their sheets.
        /// </summary>
        private FpSpread _sprDirector;

        private SheetView _sprDirector_Sheet1;
        internal SheetView sprDirector_Sheet1
        {
            get { return _sprDirector_Sheet1; }
            set { _sprDirector_Sheet1 = value; }
        }

        private Label _Label358;
        internal Label Label358
        {
            get { return _Label358; }
            set { _Label358 = value; }
        }

        private Label _Label359;
        internal Label Label359
        {
            get { return _Label359; }
            set { _Label359 = value; }
        }

        private FpSpread _sprUnlisted;

        private SheetView _sprUnlisted_Sheet1;
        internal SheetView sprUnlisted_Sheet1
        {
            get { return _sprUnlisted_Sheet1; }
            set { _sprUnlisted_Sheet1 = value; }
        }

        private Label _Label360;
        internal Label Label360
        {
            get { return _Label360; }
            set { _Label360 = value; }
        }

        private Label _Label361;
        internal Label Label361
        {
            get { return _Label361; }
            set { _Label361 = value; }
        }

        private Label _Label368;
        internal Label Label368
        {
            get { return _Label368; }
            set { _Label368 = value; }
        }

        private Label _Label367;
        internal Label Label367
        {
            get { return _Label367; }
            set { _Label367 = value; }
        }

        private Label _Label365;
        internal Label Label365
        {
            get { return _Label365; }
            set { _Label365 = value; }
        }

        private Label _Label364;
        internal Label Label364
        {
            get { return _Label364; }
            set { _Label364 = value; }
        }

        private Label _Label363;
        internal Label Label363
        {
            get { return _Label363; }
            set { _Label363 = value; }
        }

        private Label _Label362;
        internal Label Label362
        {
            get { return _Label362; }
            set { _Label362 = value; }
        }

        private Label _Label373;
        internal Label Label373
        {
            get { return _Label373; }
            set { _Label373 = value; }
        }

        private Label _Label372;
        internal Label Label372
        {
            get { return _Label372; }
            set { _Label372 = value; }
        }

        private Label _Label371;
        internal Label Label371
        {
            get { return _Label371; }
            set { _Label371 = value; }
        }

        private Label _Label370;
        internal Label Label370
        {
            get { return _Label370; }
            set { _Label370 = value; }
        }

        private Label _Label369;
        internal Label Label369
        {
            get { return _Label369; }
            set { _Label369 = value; }
        }

        private Label _Label366;
        internal Label Label366
        {
            get { return _Label366; }
            set { _Label366 = value; }
        }

        private Label _Label374;
        internal Label Label374
        {
            get { return _Label374; }
            set { _Label374 = value; }
        }

        private Label _Label375;
        internal Label Label375
        {
            get { return _Label375; }
            set { _Label375 = value; }
        }

        private Label _Label377;
        internal Label Label377
        {
            get { return _Label377; }
            set { _Label377 = value; }
        }

        private Label _Label376;
        internal Label Label376
        {
            get { return _Label376; }
            set { _Label376 = value; }
        }

        /// <summary>
        /// Two exposed text boxes, with a private one declared between them.
        /// </summary>
        private TextBox _txtOSPFTax;
        internal TextBox txtOSPFTax
        {
            get { return _txtOSPFTax; }
            set { _txtOSPFTax = value; }
        }

        private TextBox _txtOSPFIncome;

        private TextBox _txtOSPFAY;
        internal TextBox txtOSPFAY
        {
            get { return _txtOSPFAY; }
            set { _txtOSPFAY = value; }
        }

        private Label _Label378;
        internal Label Label378
        {
            get { return _Label378; }
            set { _Label378 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprOSSI;

        private SheetView _sprOSSI_Sheet1;
        internal SheetView sprOSSI_Sheet1
        {
            get { return _sprOSSI_Sheet1; }
            set { _sprOSSI_Sheet1 = value; }
        }

        private Label _Label163;
        internal Label Label163
        {
            get { return _Label163; }
            set { _Label163 = value; }
        }

        /// <summary>
        /// Run of sixteen private text boxes, up to _txtOSOthers. The field names are used as they
        /// stand.
        /// </summary>
        private TextBox _txtanyotherpropinadeqcons562x;

        private TextBox _txtanyotherpropwithoutcons562x;

        private TextBox _txtimmovpropinadeqcons562x;

        private TextBox _txtimmovpropwithoutcons562x;

        private TextBox _txtOSaggrtvaluewithoutcons562x;

        private TextBox _txtTot562x;

        private TextBox _txtOS68;

        private TextBox _txtOS69;

        private TextBox _txtOS69A;

        private TextBox _txtOS69B;

        private TextBox _txtOS69C;

        private TextBox _txtOSTot115BBE;

        private TextBox _txtOSTotSI;

        private TextBox _txtOS69D;

        private TextBox _txtOS_SI_PassIncome;

        private TextBox _txtOSOthers;

        private Label _Label149;
        internal Label Label149
        {
            get { return _Label149; }
            set { _Label149 = value; }
        }

        private Label _Label175;
        internal Label Label175
        {
            get { return _Label175; }
            set { _Label175 = value; }
        }

        /// <summary>
        /// Private text box pair.
        /// </summary>
        private TextBox _txt80TTBAllowable;

        private TextBox _txt80TTBAmt;

        private Label _Label235;
        internal Label Label235
        {
            get { return _Label235; }
            set { _Label235 = value; }
        }

        /// <summary>
        /// Two exposed text boxes.
        /// </summary>
        private TextBox _txtTotalOthDonat80G;
        internal TextBox txtTotalOthDonat80G
        {
            get { return _txtTotalOthDonat80G; }
            set { _txtTotalOthDonat80G = value; }
        }

        private TextBox _txtTotalCashDonat80G;
        internal TextBox txtTotalCashDonat80G
        {
            get { return _txtTotalCashDonat80G; }
            set { _txtTotalCashDonat80G = value; }
        }

        /// <summary>
        /// Eight private text boxes declared in Oth and Cash pairs for A to D, in mixed order;
        /// declaration order has no effect on the form.
        /// </summary>
        private TextBox _txtOthDonationD;

        private TextBox _txtCashDonationd;

        private TextBox _txtOthDonationC;

        private TextBox _txtCashDonationC;

        private TextBox _txtCashDonationB;

        private TextBox _txtOthDonationB;

        private TextBox _txtOthDonationA;

        private TextBox _txtCashDonationA;

        /// <summary>
        /// sprEIagri and sprEmtDTAA keep their controls private and expose their sheets.
        /// </summary>
        private FpSpread _sprEIagri;

        private SheetView _sprEIagri_Sheet1;
        internal SheetView sprEIagri_Sheet1
        {
            get { return _sprEIagri_Sheet1; }
            set { _sprEIagri_Sheet1 = value; }
        }

        private Label _Label188;
        internal Label Label188
        {
            get { return _Label188; }
            set { _Label188 = value; }
        }

        private FpSpread _sprEmtDTAA;

        private SheetView _sprEmtDTAA_Sheet1;
        internal SheetView sprEmtDTAA_Sheet1
        {
            get { return _sprEmtDTAA_Sheet1; }
            set { _sprEmtDTAA_Sheet1 = value; }
        }

        private Label _Label236;
        internal Label Label236
        {
            get { return _Label236; }
            set { _Label236 = value; }
        }

        private Label _Label293;
        internal Label Label293
        {
            get { return _Label293; }
            set { _Label293 = value; }
        }

        /// <summary>
        /// Exposed tab page.
        /// </summary>
        private TabPage _TabPage20;
        internal TabPage TabPage20
        {
            get { return _TabPage20; }
            set { _TabPage20 = value; }
        }

        private Label _Label381;
        internal Label Label381
        {
            get { return _Label381; }
            set { _Label381 = value; }
        }

        private Label _Label380;
        internal Label Label380
        {
            get { return _Label380; }
            set { _Label380 = value; }
        }

        private Label _Label379;
        internal Label Label379
        {
            get { return _Label379; }
            set { _Label379 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprSchAMTC;

        private SheetView _sprSchAMTC_Sheet1;
        internal SheetView sprSchAMTC_Sheet1
        {
            get { return _sprSchAMTC_Sheet1; }
            set { _sprSchAMTC_Sheet1 = value; }
        }

        private Label _Label294;
        internal Label Label294
        {
            get { return _Label294; }
            set { _Label294 = value; }
        }

        private Label _Label295;
        internal Label Label295
        {
            get { return _Label295; }
            set { _Label295 = value; }
        }

        private Label _Label384;
        internal Label Label384
        {
            get { return _Label384; }
            set { _Label384 = value; }
        }

        private Label _Label383;
        internal Label Label383
        {
            get { return _Label383; }
            set { _Label383 = value; }
        }

        private Label _Label382;
        internal Label Label382
        {
            get { return _Label382; }
            set { _Label382 = value; }
        }

        /// <summary>
        /// Four private text boxes.
        /// </summary>
        private TextBox _txtAMTJC;

        private TextBox _txtAMTTotAdj;

        private TextBox _txtAMTAdj;

        private TextBox _txtAMTTotInc;

        private Label _Label385;
        internal Label Label385
        {
            get { return _Label385; }
            set { _Label385 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTI115JC;
        internal TextBox txtTI115JC
        {
            get { return _txtTI115JC; }
            set { _txtTI115JC = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtdeemedTax;

        private Label _Label386;
        internal Label Label386
        {
            get { return _Label386; }
            set { _Label386 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtdeemedEducation;
        internal TextBox txtdeemedEducation
        {
            get { return _txtdeemedEducation; }
            set { _txtdeemedEducation = value; }
        }

        private Label _Label387;
        internal Label Label387
        {
            get { return _Label387; }
            set { _Label387 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtDeemedSurcharge;

        private Label _Label388;
        internal Label Label388
        {
            get { return _Label388; }
            set { _Label388 = value; }
        }

        private Label _Label389;
        internal Label Label389
        {
            get { return _Label389; }
            set { _Label389 = value; }
        }

        private Label _Label392;
        internal Label Label392
        {
            get { return _Label392; }
            set { _Label392 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTaxPaid115JD;

        private Label _Label391;
        internal Label Label391
        {
            get { return _Label391; }
            set { _Label391 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtGrossTaxPayable;

        private Label _Label390;
        internal Label Label390
        {
            get { return _Label390; }
            set { _Label390 = value; }
        }

        /// <summary>
        /// Four private text boxes.
        /// </summary>
        private TextBox _txtTaxPayable115JD;

        private TextBox _txtOSPassInc;

        private TextBox _txtdeemedIncome;

        private TextBox _txtHPPassInc;

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtHPArrears;
        internal TextBox txtHPArrears
        {
            get { return _txtHPArrears; }
            set { _txtHPArrears = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _spr80GGA;

        private SheetView _spr80GGA_Sheet1;
        internal SheetView spr80GGA_Sheet1
        {
            get { return _spr80GGA_Sheet1; }
            set { _spr80GGA_Sheet1 = value; }
        }

        private Label _Label139;
        internal Label Label139
        {
            get { return _Label139; }
            set { _Label139 = value; }
        }

        /// <summary>
        /// Four exposed text boxes.
        /// </summary>
        private TextBox _txt80GGAOthMode;
        internal TextBox txt80GGAOthMode
        {
            get { return _txt80GGAOthMode; }
            set { _txt80GGAOthMode = value; }
        }

        private TextBox _txt80GGACash;
        internal TextBox txt80GGACash
        {
            get { return _txt80GGACash; }
            set { _txt80GGACash = value; }
        }

        private TextBox _txt80GGAEligibleDon;
        internal TextBox txt80GGAEligibleDon
        {
            get { return _txt80GGAEligibleDon; }
            set { _txt80GGAEligibleDon = value; }
        }

        private TextBox _txt80GGADonation;
        internal TextBox txt80GGADonation
        {
            get { return _txt80GGADonation; }
            set { _txt80GGADonation = value; }
        }

        /// <summary>
        /// Two private text boxes.
        /// </summary>
        private TextBox _txtExemptDTAA;

        private TextBox _txtExemptPass;

        /// <summary>
        /// Spread control and sheet both exposed.
        /// </summary>
        private FpSpread _sprOSAccruDtls;
        internal FpSpread sprOSAccruDtls
        {
            get { return _sprOSAccruDtls; }
            set { _sprOSAccruDtls = value; }
        }

        private SheetView _sprOSAccruDtls_Sheet1;
        internal SheetView sprOSAccruDtls_Sheet1
        {
            get { return _sprOSAccruDtls_Sheet1; }
            set { _sprOSAccruDtls_Sheet1 = value; }
        }

        private Label _Label315;
        internal Label Label315
        {
            get { return _Label315; }
            set { _Label315 = value; }
        }

        /// <summary>
        /// FA2, FA3 and FA4 spreads keep the control private and expose the sheet.
        /// </summary>
        private FpSpread _sprSchITR2FA2;

        private SheetView _sprSchITR2FA2_Sheet1;
        internal SheetView sprSchITR2FA2_Sheet1
        {
            get { return _sprSchITR2FA2_Sheet1; }
            set { _sprSchITR2FA2_Sheet1 = value; }
        }

        private Label _Label111;
        internal Label Label111
        {
            get { return _Label111; }
            set { _Label111 = value; }
        }

        private Label _Label316;
        internal Label Label316
        {
            get { return _Label316; }
            set { _Label316 = value; }
        }

        private FpSpread _sprSchITR2FA3;

        private SheetView _sprSchITR2FA3_Sheet1;
        internal SheetView sprSchITR2FA3_Sheet1
        {
            get { return _sprSchITR2FA3_Sheet1; }
            set { _sprSchITR2FA3_Sheet1 = value; }
        }

        private Label _Label393;
        internal Label Label393
        {
            get { return _Label393; }
            set { _Label393 = value; }
        }

        private FpSpread _sprSchITR2FA4;

        private SheetView _sprSchITR2FA4_Sheet1;
        internal SheetView sprSchITR2FA4_Sheet1
        {
            get { return _sprSchITR2FA4_Sheet1; }
            set { _sprSchITR2FA4_Sheet1 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprLTCGBuyer;

        private SheetView _sprLTCGBuyer_Sheet1;
        internal SheetView sprLTCGBuyer_Sheet1
        {
            get { return _sprLTCGBuyer_Sheet1; }
            set { _sprLTCGBuyer_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed group box, declared with a private button and a private spread of related name.
        /// </summary>
        private GroupBox _grbLTCGBuyer;
        internal GroupBox grbLTCGBuyer
        {
            get { return _grbLTCGBuyer; }
            set { _grbLTCGBuyer = value; }
        }

        /// <summary>
        /// Private button.
        /// </summary>
        private Button _btnCGBuyer;

        /// <summary>
        /// Exposed group box.
        /// </summary>
        private GroupBox _grbSTCGBuyer;
        internal GroupBox grbSTCGBuyer
        {
            get { return _grbSTCGBuyer; }
            set { _grbSTCGBuyer = value; }
        }

        /// <summary>
        /// Private button.
        /// </summary>
        private Button _btnSTCGLand;

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprSTCGBuyer;

        private SheetView _sprSTCGBuyer_Sheet1;
        internal SheetView sprSTCGBuyer_Sheet1
        {
            get { return _sprSTCGBuyer_Sheet1; }
            set { _sprSTCGBuyer_Sheet1 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTotalGrossSalary;

        private Label _Label16;
        internal Label Label16
        {
            get { return _Label16; }
            set { _Label16 = value; }
        }

        private Label _Label23;
        internal Label Label23
        {
            get { return _Label23; }
            set { _Label23 = value; }
        }

        private Label _Label6;
        internal Label Label6
        {
            get { return _Label6; }
            set { _Label6 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtNetSalary;

        private Label _Label396;
        internal Label Label396
        {
            get { return _Label396; }
            set { _Label396 = value; }
        }

        private Label _Label395;
        internal Label Label395
        {
            get { return _Label395; }
            set { _Label395 = value; }
        }

        private Label _Label394;
        internal Label Label394
        {
            get { return _Label394; }
            set { _Label394 = value; }
        }

        private Label _Label231;
        internal Label Label231
        {
            get { return _Label231; }
            set { _Label231 = value; }
        }

        /// <summary>
        /// Four private text boxes.
        /// </summary>
        private TextBox _txtDeductionUS16;

        private TextBox _txtSal16ii;

        private TextBox _txtSal16iii;

        private TextBox _txtSal16ia;

        /// <summary>
        /// Exposed group box; the private button and spread after it share its number in their
        /// names.
        /// </summary>
        private GroupBox _grbSal171;
        internal GroupBox grbSal171
        {
            get { return _grbSal171; }
            set { _grbSal171 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprsal171;

        private SheetView _sprsal171_Sheet1;
        internal SheetView sprsal171_Sheet1
        {
            get { return _sprsal171_Sheet1; }
            set { _sprsal171_Sheet1 = value; }
        }

        /// <summary>
        /// Private button.
        /// </summary>
        private Button _btnSal171;

        /// <summary>
        /// Exposed group box.
        /// </summary>
        private GroupBox _grbSal172;
        internal GroupBox grbSal172
        {
            get { return _grbSal172; }
            set { _grbSal172 = value; }
        }

        /// <summary>
        /// Private button.
        /// </summary>
        private Button _btnSal172;

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprSal172;

        private SheetView _sprSal172_Sheet1;
        internal SheetView sprSal172_Sheet1
        {
            get { return _sprSal172_Sheet1; }
            set { _sprSal172_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed group box.
        /// </summary>
        private GroupBox _grbSal173;
        internal GroupBox grbSal173
        {
            get { return _grbSal173; }
            set { _grbSal173 = value; }
        }

        /// <summary>
        /// Private button.
        /// </summary>
        private Button _btnSal173;

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprSal173;

        private SheetView _sprSal173_Sheet1;
        internal SheetView sprSal173_Sheet1
        {
            get { return _sprSal173_Sheet1; }
            set { _sprSal173_Sheet1 = value; }
        }

        /// <summary>
        /// sprSTCGLand and sprLTCGLand keep their controls private and expose their sheets.
        /// </summary>
        private FpSpread _sprSTCGLand;

        private SheetView _sprSTCGLand_Sheet1;
        internal SheetView sprSTCGLand_Sheet1
        {
            get { return _sprSTCGLand_Sheet1; }
            set { _sprSTCGLand_Sheet1 = value; }
        }

        private FpSpread _sprLTCGLand;

        private SheetView _sprLTCGLand_Sheet1;
        internal SheetView sprLTCGLand_Sheet1
        {
            get { return _sprLTCGLand_Sheet1; }
            set { _sprLTCGLand_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed panel.
        /// </summary>
        private Panel _pnlLTCG1;
        internal Panel pnlLTCG1
        {
            get { return _pnlLTCG1; }
            set { _pnlLTCG1 = value; }
        }

        /// <summary>
        /// Private button.
        /// </summary>
        private Button _btnLTCG1;

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprLTCGDeduct1;

        private SheetView _sprLTCGDeduct1_Sheet1;
        internal SheetView sprLTCGDeduct1_Sheet1
        {
            get { return _sprLTCGDeduct1_Sheet1; }
            set { _sprLTCGDeduct1_Sheet1 = value; }
        }

        /// <summary>
        /// A LinkLabel reports clicks on its link text through LinkClicked, which is separate from
        /// the Click event.
        /// </summary>
        private LinkLabel _LinkLabel1;

        private Label _Label130;
        internal Label Label130
        {
            get { return _Label130; }
            set { _Label130 = value; }
        }

        /// <summary>
        /// Exposed group box.
        /// </summary>
        private GroupBox _grbITRDetails;
        internal GroupBox grbITRDetails
        {
            get { return _grbITRDetails; }
            set { _grbITRDetails = value; }
        }

        /// <summary>
        /// Private button.
        /// </summary>
        private Button _btnITRDetails;

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtITRDetails;
        internal TextBox txtITRDetails
        {
            get { return _txtITRDetails; }
            set { _txtITRDetails = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprITRDetails;

        private SheetView _sprITRDetails_Sheet1;
        internal SheetView sprITRDetails_Sheet1
        {
            get { return _sprITRDetails_Sheet1; }
            set { _sprITRDetails_Sheet1 = value; }
        }

        /// <summary>
        /// Tab pages 21 and 22 are exposed.
        /// </summary>
        private TabPage _TabPage21;
        internal TabPage TabPage21
        {
            get { return _TabPage21; }
            set { _TabPage21 = value; }
        }

        private TabPage _TabPage22;
        internal TabPage TabPage22
        {
            get { return _TabPage22; }
            set { _TabPage22 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprCG112A;

        private SheetView _sprCG112A_Sheet1;
        internal SheetView sprCG112A_Sheet1
        {
            get { return _sprCG112A_Sheet1; }
            set { _sprCG112A_Sheet1 = value; }
        }

        /// <summary>
        /// Seven exposed text boxes, from _txtCostAcqWithoutIndx112A through _txtSaleValue112A.
        /// </summary>
        private TextBox _txtCostAcqWithoutIndx112A;
        internal TextBox txtCostAcqWithoutIndx112A
        {
            get { return _txtCostAcqWithoutIndx112A; }
            set { _txtCostAcqWithoutIndx112A = value; }
        }

        private TextBox _txtAcquisitionCost112A;
        internal TextBox txtAcquisitionCost112A
        {
            get { return _txtAcquisitionCost112A; }
            set { _txtAcquisitionCost112A = value; }
        }

        private TextBox _txtLTCGBeforelowerB1B2112A;
        internal TextBox txtLTCGBeforelowerB1B2112A
        {
            get { return _txtLTCGBeforelowerB1B2112A; }
            set { _txtLTCGBeforelowerB1B2112A = value; }
        }

        private TextBox _txtFairMktValueCapAst112A;
        internal TextBox txtFairMktValueCapAst112A
        {
            get { return _txtFairMktValueCapAst112A; }
            set { _txtFairMktValueCapAst112A = value; }
        }

        private TextBox _txtExpExclCnctTransfer112A;
        internal TextBox txtExpExclCnctTransfer112A
        {
            get { return _txtExpExclCnctTransfer112A; }
            set { _txtExpExclCnctTransfer112A = value; }
        }

        private TextBox _txtDeductions112A;
        internal TextBox txtDeductions112A
        {
            get { return _txtDeductions112A; }
            set { _txtDeductions112A = value; }
        }

        private TextBox _txtSaleValue112A;
        internal TextBox txtSaleValue112A
        {
            get { return _txtSaleValue112A; }
            set { _txtSaleValue112A = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtBalance112A;

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtFamilyPension;

        private Label _Label102;
        internal Label Label102
        {
            get { return _Label102; }
            set { _Label102 = value; }
        }

        private Label _Label155;
        internal Label Label155
        {
            get { return _Label155; }
            set { _Label155 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtDeductionUs57iia;
        internal TextBox txtDeductionUs57iia
        {
            get { return _txtDeductionUs57iia; }
            set { _txtDeductionUs57iia = value; }
        }

        private Label _Label178;
        internal Label Label178
        {
            get { return _Label178; }
            set { _Label178 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboNonResJuri;
        internal ComboBox cboNonResJuri
        {
            get { return _cboNonResJuri; }
            set { _cboNonResJuri = value; }
        }

        private Label _Label203;
        internal Label Label203
        {
            get { return _Label203; }
            set { _Label203 = value; }
        }

        private Label _Label320;
        internal Label Label320
        {
            get { return _Label320; }
            set { _Label320 = value; }
        }

        private Label _Label318;
        internal Label Label318
        {
            get { return _Label318; }
            set { _Label318 = value; }
        }

        private Label _Label314;
        internal Label Label314
        {
            get { return _Label314; }
            set { _Label314 = value; }
        }

        private Label _Label312;
        internal Label Label312
        {
            get { return _Label312; }
            set { _Label312 = value; }
        }

        private Label _Label310;
        internal Label Label310
        {
            get { return _Label310; }
            set { _Label310 = value; }
        }

        private Label _Label298;
        internal Label Label298
        {
            get { return _Label298; }
            set { _Label298 = value; }
        }

        private Label _Label208;
        internal Label Label208
        {
            get { return _Label208; }
            set { _Label208 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprCG115AD;

        private SheetView _sprCG115AD_Sheet1;
        internal SheetView sprCG115AD_Sheet1
        {
            get { return _sprCG115AD_Sheet1; }
            set { _sprCG115AD_Sheet1 = value; }
        }

        private Label _Label398;
        internal Label Label398
        {
            get { return _Label398; }
            set { _Label398 = value; }
        }

        private Label _Label399;
        internal Label Label399
        {
            get { return _Label399; }
            set { _Label399 = value; }
        }

        private Label _Label401;
        internal Label Label401
        {
            get { return _Label401; }
            set { _Label401 = value; }
        }

        private Label _Label402;
        internal Label Label402
        {
            get { return _Label402; }
            set { _Label402 = value; }
        }

        private Label _Label403;
        internal Label Label403
        {
            get { return _Label403; }
            set { _Label403 = value; }
        }

        private Label _Label404;
        internal Label Label404
        {
            get { return _Label404; }
            set { _Label404 = value; }
        }

        private Label _Label405;
        internal Label Label405
        {
            get { return _Label405; }
            set { _Label405 = value; }
        }

        private Label _Label407;
        internal Label Label407
        {
            get { return _Label407; }
            set { _Label407 = value; }
        }

        /// <summary>
        /// Nine exposed text boxes, from _txtBalance115AD through _txtSaleValue115AD.
        /// </summary>
        private TextBox _txtBalance115AD;
        internal TextBox txtBalance115AD
        {
            get { return _txtBalance115AD; }
            set { _txtBalance115AD = value; }
        }

        private TextBox _txtCostAcqWithoutIndx115AD;
        internal TextBox txtCostAcqWithoutIndx115AD
        {
            get { return _txtCostAcqWithoutIndx115AD; }
            set { _txtCostAcqWithoutIndx115AD = value; }
        }

        private TextBox _txtAcquisitionCost115AD;
        internal TextBox txtAcquisitionCost115AD
        {
            get { return _txtAcquisitionCost115AD; }
            set { _txtAcquisitionCost115AD = value; }
        }

        private TextBox _txtLTCGBeforelowerB1B2115AD;
        internal TextBox txtLTCGBeforelowerB1B2115AD
        {
            get { return _txtLTCGBeforelowerB1B2115AD; }
            set { _txtLTCGBeforelowerB1B2115AD = value; }
        }

        private TextBox _txtFairMktValueCapAst115AD;
        internal TextBox txtFairMktValueCapAst115AD
        {
            get { return _txtFairMktValueCapAst115AD; }
            set { _txtFairMktValueCapAst115AD = value; }
        }

        private TextBox _txtFMV115AD;
        internal TextBox txtFMV115AD
        {
            get { return _txtFMV115AD; }
            set { _txtFMV115AD = value; }
        }

        private TextBox _txtExpExclCnctTransfer115AD;
        internal TextBox txtExpExclCnctTransfer115AD
        {
            get { return _txtExpExclCnctTransfer115AD; }
            set { _txtExpExclCnctTransfer115AD = value; }
        }

        private TextBox _txtDeductions115AD;
        internal TextBox txtDeductions115AD
        {
            get { return _txtDeductions115AD; }
            set { _txtDeductions115AD = value; }
        }

        private TextBox _txtSaleValue115AD;
        internal TextBox txtSaleValue115AD
        {
            get { return _txtSaleValue115AD; }
            set { _txtSaleValue115AD = value; }
        }

        private Label _Label408;
        internal Label Label408
        {
            get { return _Label408; }
            set { _Label408 = value; }
        }

        private Label _Label409;
        internal Label Label409
        {
            get { return _Label409; }
            set { _Label409 = value; }
        }

        /// <summary>
        /// Five exposed combo boxes followed by three exposed text boxes. Each combo's
        /// SelectedIndex is -1 until something is chosen.
        /// </summary>
        private ComboBox _cboUnlisted;
        internal ComboBox cboUnlisted
        {
            get { return _cboUnlisted; }
            set { _cboUnlisted = value; }
        }

        private ComboBox _cboDirector;
        internal ComboBox cboDirector
        {
            get { return _cboDirector; }
            set { _cboDirector = value; }
        }

        private ComboBox _cboElectric;
        internal ComboBox cboElectric
        {
            get { return _cboElectric; }
            set { _cboElectric = value; }
        }

        private ComboBox _cboTravelExpenses;
        internal ComboBox cboTravelExpenses
        {
            get { return _cboTravelExpenses; }
            set { _cboTravelExpenses = value; }
        }

        private ComboBox _cboDiposited1Crore;
        internal ComboBox cboDiposited1Crore
        {
            get { return _cboDiposited1Crore; }
            set { _cboDiposited1Crore = value; }
        }

        private TextBox _txtElectric;
        internal TextBox txtElectric
        {
            get { return _txtElectric; }
            set { _txtElectric = value; }
        }

        private TextBox _txtTravelExpenses;
        internal TextBox txtTravelExpenses
        {
            get { return _txtTravelExpenses; }
            set { _txtTravelExpenses = value; }
        }

        private TextBox _txtDiposited1Crore;
        internal TextBox txtDiposited1Crore
        {
            get { return _txtDiposited1Crore; }
            set { _txtDiposited1Crore = value; }
        }

        private Label _Label410;
        internal Label Label410
        {
            get { return _Label410; }
            set { _Label410 = value; }
        }

        private Label _Label411;
        internal Label Label411
        {
            get { return _Label411; }
            set { _Label411 = value; }
        }

        private Label _Label412;
        internal Label Label412
        {
            get { return _Label412; }
            set { _Label412 = value; }
        }

        private Label _Label413;
        internal Label Label413
        {
            get { return _Label413; }
            set { _Label413 = value; }
        }

        /// <summary>
        /// Private combo box with no wrapper.
        /// </summary>
        private ComboBox _cboSevenProvo;

        private Label _Label414;
        internal Label Label414
        {
            get { return _Label414; }
            set { _Label414 = value; }
        }

        private Label _Label415;
        internal Label Label415
        {
            get { return _Label415; }
            set { _Label415 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtNoticeNumber;
        internal TextBox txtNoticeNumber
        {
            get { return _txtNoticeNumber; }
            set { _txtNoticeNumber = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboRep;
        internal ComboBox cboRep
        {
            get { return _cboRep; }
            set { _cboRep = value; }
        }

        private Label _Label322;
        internal Label Label322
        {
            get { return _Label322; }
            set { _Label322 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtFMV112A;
        internal TextBox txtFMV112A
        {
            get { return _txtFMV112A; }
            set { _txtFMV112A = value; }
        }

        private Label _Label397;
        internal Label Label397
        {
            get { return _Label397; }
            set { _Label397 = value; }
        }

        /// <summary>
        /// Two exposed text box pairs, 80EEB and 80EEA.
        /// </summary>
        private TextBox _txt80EEBAllowable;
        internal TextBox txt80EEBAllowable
        {
            get { return _txt80EEBAllowable; }
            set { _txt80EEBAllowable = value; }
        }

        private TextBox _txt80EEBAmt;
        internal TextBox txt80EEBAmt
        {
            get { return _txt80EEBAmt; }
            set { _txt80EEBAmt = value; }
        }

        private Label _Label335;
        internal Label Label335
        {
            get { return _Label335; }
            set { _Label335 = value; }
        }

        private TextBox _txt80EEAAllowable;
        internal TextBox txt80EEAAllowable
        {
            get { return _txt80EEAAllowable; }
            set { _txt80EEAAllowable = value; }
        }

        private TextBox _txt80EEAAmt;
        internal TextBox txt80EEAAmt
        {
            get { return _txt80EEAAmt; }
            set { _txt80EEAAmt = value; }
        }

        private Label _Label334;
        internal Label Label334
        {
            get { return _Label334; }
            set { _Label334 = value; }
        }

        /// <summary>
        /// Four private text boxes and two private combo boxes.
        /// </summary>
        private TextBox _txtParentsSeniorCitizen;

        private TextBox _txtParents;

        private TextBox _txtSelfAndFamilySeniorCitizen;

        private TextBox _txtSelfAndFamily;

        private ComboBox _cboParentsSeniorCitizenFlag;

        private ComboBox _cboSeniorCitizenFlag;

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtEligibleAmountOfDedn;

        private Label _Label336;
        internal Label Label336
        {
            get { return _Label336; }
            set { _Label336 = value; }
        }

        /// <summary>
        /// Ten private text boxes, up to _txtHealthInsPremSlfFam.
        /// </summary>
        private TextBox _txtMedicalExpParentsSrCtzn;

        private TextBox _txtPrevHlthChckUpParentsSrCtzn;

        private TextBox _txtHlthInsPremParentsSrCtzn;

        private TextBox _txtPrevHlthChckUpParents;

        private TextBox _txtHlthInsPremParents;

        private TextBox _txtMedicalExpSlfFamSrCtzn;

        private TextBox _txtPrevHlthChckUpSlfFamSrCtzn;

        private TextBox _txtHlthInsPremSlfFamSrCtzn;

        private TextBox _txtPrevHlthChckUpSlfFam;

        private TextBox _txtHealthInsPremSlfFam;

        private Label _Label406;
        internal Label Label406
        {
            get { return _Label406; }
            set { _Label406 = value; }
        }

        private Label _Label430;
        internal Label Label430
        {
            get { return _Label430; }
            set { _Label430 = value; }
        }

        private Label _Label431;
        internal Label Label431
        {
            get { return _Label431; }
            set { _Label431 = value; }
        }

        private Label _Label432;
        internal Label Label432
        {
            get { return _Label432; }
            set { _Label432 = value; }
        }

        private Label _Label433;
        internal Label Label433
        {
            get { return _Label433; }
            set { _Label433 = value; }
        }

        private Label _Label434;
        internal Label Label434
        {
            get { return _Label434; }
            set { _Label434 = value; }
        }

        private Label _Label435;
        internal Label Label435
        {
            get { return _Label435; }
            set { _Label435 = value; }
        }

        private Label _Label436;
        internal Label Label436
        {
            get { return _Label436; }
            set { _Label436 = value; }
        }

        private Label _Label437;
        internal Label Label437
        {
            get { return _Label437; }
            set { _Label437 = value; }
        }

        private Label _Label438;
        internal Label Label438
        {
            get { return _Label438; }
            set { _Label438 = value; }
        }

        private Label _Label439;
        internal Label Label439
        {
            get { return _Label439; }
            set { _Label439 = value; }
        }

        private Label _Label440;
        internal Label Label440
        {
            get { return _Label440; }
            set { _Label440 = value; }
        }

        private Label _Label441;
        internal Label Label441
        {
            get { return _Label441; }
            set { _Label441 = value; }
        }

        private Label _Label442;
        internal Label Label442
        {
            get { return _Label442; }
            set { _Label442 = value; }
        }

        private Label _Label443;
        internal Label Label443
        {
            get { return _Label443; }
            set { _Label443 = value; }
        }

        private Label _Label444;
        internal Label Label444
        {
            get { return _Label444; }
            set { _Label444 = value; }
        }

        private Label _Label445;
        internal Label Label445
        {
            get { return _Label445; }
            set { _Label445 = value; }
        }

        private Label _Label447;
        internal Label Label447
        {
            get { return _Label447; }
            set { _Label447 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboBankFlag;
        internal ComboBox cboBankFlag
        {
            get { return _cboBankFlag; }
            set { _cboBankFlag = value; }
        }

        private Label _Label131;
        internal Label Label131
        {
            get { return _Label131; }
            set { _Label131 = value; }
        }

        private Label _Label448;
        internal Label Label448
        {
            get { return _Label448; }
            set { _Label448 = value; }
        }

        /// <summary>
        /// Private combo box with no wrapper.
        /// </summary>
        private ComboBox _cboNewTaxRegime;

        /// <summary>
        /// Two private text boxes.
        /// </summary>
        private TextBox _txtDividendsIncome;

        private TextBox _txtDividend22e;

        private Label _Label449;
        internal Label Label449
        {
            get { return _Label449; }
            set { _Label449 = value; }
        }

        /// <summary>
        /// Two private text boxes.
        /// </summary>
        private TextBox _txtTaxDeferred17;

        private TextBox _txtTaxInc17;

        private Label _Label416;
        internal Label Label416
        {
            get { return _Label416; }
            set { _Label416 = value; }
        }

        private Label _Label187;
        internal Label Label187
        {
            get { return _Label187; }
            set { _Label187 = value; }
        }

        private Label _Label417;
        internal Label Label417
        {
            get { return _Label417; }
            set { _Label417 = value; }
        }

        /// <summary>
        /// Two exposed text boxes.
        /// </summary>
        private TextBox _txtSurcharge25ofSIBeforeMarginal;
        internal TextBox txtSurcharge25ofSIBeforeMarginal
        {
            get { return _txtSurcharge25ofSIBeforeMarginal; }
            set { _txtSurcharge25ofSIBeforeMarginal = value; }
        }

        private Label _Label418;
        internal Label Label418
        {
            get { return _Label418; }
            set { _Label418 = value; }
        }

        private TextBox _txtSurchargeOnAboveCroreBeforeMarginal;
        internal TextBox txtSurchargeOnAboveCroreBeforeMarginal
        {
            get { return _txtSurchargeOnAboveCroreBeforeMarginal; }
            set { _txtSurchargeOnAboveCroreBeforeMarginal = value; }
        }

        private Label _Label419;
        internal Label Label419
        {
            get { return _Label419; }
            set { _Label419 = value; }
        }

        /// <summary>
        /// Spread control and sheet both exposed.
        /// </summary>
        private FpSpread _sprclauseiv7provisio139iType;
        internal FpSpread sprclauseiv7provisio139iType
        {
            get { return _sprclauseiv7provisio139iType; }
            set { _sprclauseiv7provisio139iType = value; }
        }

        private SheetView _sprclauseiv7provisio139iType_Sheet1;
        internal SheetView sprclauseiv7provisio139iType_Sheet1
        {
            get { return _sprclauseiv7provisio139iType_Sheet1; }
            set { _sprclauseiv7provisio139iType_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboclauseiv7provisio139i;
        internal ComboBox cboclauseiv7provisio139i
        {
            get { return _cboclauseiv7provisio139i; }
            set { _cboclauseiv7provisio139i = value; }
        }

        private Label _Label420;
        internal Label Label420
        {
            get { return _Label420; }
            set { _Label420 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtIncreliefus89A;

        private Label _Label421;
        internal Label Label421
        {
            get { return _Label421; }
            set { _Label421 = value; }
        }

        /// <summary>
        /// Four private text boxes.
        /// </summary>
        private TextBox _txtIntrstSec10XIISecondProviso;

        private TextBox _txtIntrstSec10XIIFirstProviso;

        private TextBox _txtIntrstSec10XISecondProviso;

        private TextBox _txtIntrstSec10XIFirstProviso;

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprOS89A;

        private SheetView _sprOS89A_Sheet1;
        internal SheetView sprOS89A_Sheet1
        {
            get { return _sprOS89A_Sheet1; }
            set { _sprOS89A_Sheet1 = value; }
        }

        private Label _Label426;
        internal Label Label426
        {
            get { return _Label426; }
            set { _Label426 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtOSOthNotified89A;

        private Label _Label427;
        internal Label Label427
        {
            get { return _Label427; }
            set { _Label427 = value; }
        }

        /// <summary>
        /// Two private text boxes.
        /// </summary>
        private TextBox _txtOSNotified89A;

        private TextBox _txtIntExp57;

        private Label _Label428;
        internal Label Label428
        {
            get { return _Label428; }
            set { _Label428 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtUsrIntExp57;
        internal TextBox txtUsrIntExp57
        {
            get { return _txtUsrIntExp57; }
            set { _txtUsrIntExp57 = value; }
        }

        private Label _Label400;
        internal Label Label400
        {
            get { return _Label400; }
            set { _Label400 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtIncreliefus89AOS;

        private Label _Label446;
        internal Label Label446
        {
            get { return _Label446; }
            set { _Label446 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTaxDeferredPayableCY;
        internal TextBox txtTaxDeferredPayableCY
        {
            get { return _txtTaxDeferredPayableCY; }
            set { _txtTaxDeferredPayableCY = value; }
        }

        private Label _Label450;
        internal Label Label450
        {
            get { return _Label450; }
            set { _Label450 = value; }
        }

        /// <summary>
        /// Exposed tab page.
        /// </summary>
        private TabPage _TabPage23;
        internal TabPage TabPage23
        {
            get { return _TabPage23; }
            set { _TabPage23 = value; }
        }

        private Label _Label451;
        internal Label Label451
        {
            get { return _Label451; }
            set { _Label451 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprESOP;

        private SheetView _sprESOP_Sheet1;
        internal SheetView sprESOP_Sheet1
        {
            get { return _sprESOP_Sheet1; }
            set { _sprESOP_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTotalTaxAttributedAmt;
        internal TextBox txtTotalTaxAttributedAmt
        {
            get { return _txtTotalTaxAttributedAmt; }
            set { _txtTotalTaxAttributedAmt = value; }
        }

        /// <summary>
        /// Exposed text box with a generic numbered name.
        /// </summary>
        private TextBox _TextBox1;
        internal TextBox TextBox1
        {
            get { return _TextBox1; }
            set { _TextBox1 = value; }
        }

        private Label _Label452;
        internal Label Label452
        {
            get { return _Label452; }
            set { _Label452 = value; }
        }

        private Label _Label455;
        internal Label Label455
        {
            get { return _Label455; }
            set { _Label455 = value; }
        }

        private Label _Label425;
        internal Label Label425
        {
            get { return _Label425; }
            set { _Label425 = value; }
        }

        private Label _Label422;
        internal Label Label422
        {
            get { return _Label422; }
            set { _Label422 = value; }
        }

        private Label _Label423;
        internal Label Label423
        {
            get { return _Label423; }
            set { _Label423 = value; }
        }

        private Label _Label424;
        internal Label Label424
        {
            get { return _Label424; }
            set { _Label424 = value; }
        }

        /// <summary>
        /// Exposed tab page.
        /// </summary>
        private TabPage _TabPage24;
        internal TabPage TabPage24
        {
            get { return _TabPage24; }
            set { _TabPage24 = value; }
        }

        private Label _Label454;
        internal Label Label454
        {
            get { return _Label454; }
            set { _Label454 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTotalVDA;

        private Label _Label453;
        internal Label Label453
        {
            get { return _Label453; }
            set { _Label453 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprVDA;

        private SheetView _sprVDA_Sheet1;
        internal SheetView sprVDA_Sheet1
        {
            get { return _sprVDA_Sheet1; }
            set { _sprVDA_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed label.
        /// </summary>
        private Label _lblITR2;
        internal Label lblITR2
        {
            get { return _lblITR2; }
            set { _lblITR2 = value; }
        }

        private Label _Label456;
        internal Label Label456
        {
            get { return _Label456; }
            set { _Label456 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txttotVDA;

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtCGC3;
        internal TextBox txtCGC3
        {
            get { return _txtCGC3; }
            set { _txtCGC3 = value; }
        }

        private Label _Label457;
        internal Label Label457
        {
            get { return _Label457; }
            set { _Label457 = value; }
        }

        private Label _Label458;
        internal Label Label458
        {
            get { return _Label458; }
            set { _Label458 = value; }
        }

        private Label _Label459;
        internal Label Label459
        {
            get { return _Label459; }
            set { _Label459 = value; }
        }

        /// <summary>
        /// Two private text boxes.
        /// </summary>
        private TextBox _txtBTI3d;

        private Label _Label460;
        internal Label Label460
        {
            get { return _Label460; }
            set { _Label460 = value; }
        }

        private TextBox _txtBTI3e;

        private Label _Label461;
        internal Label Label461
        {
            get { return _Label461; }
            set { _Label461 = value; }
        }

        /// <summary>
        /// Exposed spread control with a generic name. The sheet declared after it is named for the
        /// private _sprTCS below, and these declarations do not attach either sheet to either
        /// control.
        /// </summary>
        private FpSpread _FpSpread1;
        internal FpSpread FpSpread1
        {
            get { return _FpSpread1; }
            set { _FpSpread1 = value; }
        }

        /// <summary>
        /// Exposed sheet.
        /// </summary>
        private SheetView _sprTCS_Sheet1;
        internal SheetView sprTCS_Sheet1
        {
            get { return _sprTCS_Sheet1; }
            set { _sprTCS_Sheet1 = value; }
        }

        /// <summary>
        /// Private spread control with no wrapper.
        /// </summary>
        private FpSpread _sprTCS;

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtIncomeNotifiedPrYr89AOS;

        private Label _Label462;
        internal Label Label462
        {
            get { return _Label462; }
            set { _Label462 = value; }
        }

        /// <summary>
        /// Exposed text box; the private _txt80CCHAmt follows.
        /// </summary>
        private TextBox _txt80CCHAllowable;
        internal TextBox txt80CCHAllowable
        {
            get { return _txt80CCHAllowable; }
            set { _txt80CCHAllowable = value; }
        }

        private TextBox _txt80CCHAmt;

        private Label _Label463;
        internal Label Label463
        {
            get { return _Label463; }
            set { _Label463 = value; }
        }

        private Label _Label464;
        internal Label Label464
        {
            get { return _Label464; }
            set { _Label464 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtsebiRegnNo;
        internal TextBox txtsebiRegnNo
        {
            get { return _txtsebiRegnNo; }
            set { _txtsebiRegnNo = value; }
        }

        private Label _Label465;
        internal Label Label465
        {
            get { return _Label465; }
            set { _Label465 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboFiiFpiFlag;
        internal ComboBox cboFiiFpiFlag
        {
            get { return _cboFiiFpiFlag; }
            set { _cboFiiFpiFlag = value; }
        }

        private Label _Label466;
        internal Label Label466
        {
            get { return _Label466; }
            set { _Label466 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtVerPlace;
        internal TextBox txtVerPlace
        {
            get { return _txtVerPlace; }
            set { _txtVerPlace = value; }
        }

        /// <summary>
        /// Private combo box with no wrapper.
        /// </summary>
        private ComboBox _cboOutNewTax;

        private Label _Label467;
        internal Label Label467
        {
            get { return _Label467; }
            set { _Label467 = value; }
        }

        private Label _Label470;
        internal Label Label470
        {
            get { return _Label470; }
            set { _Label470 = value; }
        }

        private Label _Label469;
        internal Label Label469
        {
            get { return _Label469; }
            set { _Label469 = value; }
        }

        /// <summary>
        /// Masked date box exposed through a wrapper.
        /// </summary>
        private MaskedTextBox _mskLEIDate;
        internal MaskedTextBox mskLEIDate
        {
            get { return _mskLEIDate; }
            set { _mskLEIDate = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtLEINumber;
        internal TextBox txtLEINumber
        {
            get { return _txtLEINumber; }
            set { _txtLEINumber = value; }
        }

        private Label _Label468;
        internal Label Label468
        {
            get { return _Label468; }
            set { _Label468 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtSec562XIII;

        private Label _Label471;
        internal Label Label471
        {
            get { return _Label471; }
            set { _Label471 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtSec562XII;

        private Label _Label319;
        internal Label Label319
        {
            get { return _Label319; }
            set { _Label319 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprOSPTISI;

        private SheetView _sprOSPTISI_Sheet1;
        internal SheetView sprOSPTISI_Sheet1
        {
            get { return _sprOSPTISI_Sheet1; }
            set { _sprOSPTISI_Sheet1 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtWinningonlinegame;

        private Label _Label472;
        internal Label Label472
        {
            get { return _Label472; }
            set { _Label472 = value; }
        }

        /// <summary>
        /// Four exposed text boxes.
        /// </summary>
        private TextBox _txt80GGCOther;
        internal TextBox txt80GGCOther
        {
            get { return _txt80GGCOther; }
            set { _txt80GGCOther = value; }
        }

        private TextBox _txt80GGCCash;
        internal TextBox txt80GGCCash
        {
            get { return _txt80GGCCash; }
            set { _txt80GGCCash = value; }
        }

        private TextBox _txt80GGCeligibleamt;
        internal TextBox txt80GGCeligibleamt
        {
            get { return _txt80GGCeligibleamt; }
            set { _txt80GGCeligibleamt = value; }
        }

        private TextBox _txt80GGCTotal;
        internal TextBox txt80GGCTotal
        {
            get { return _txt80GGCTotal; }
            set { _txt80GGCTotal = value; }
        }

        private Label _Label473;
        internal Label Label473
        {
            get { return _Label473; }
            set { _Label473 = value; }
        }

        /// <summary>
        /// spr80GGC and spr80DD keep their controls private and expose their sheets.
        /// </summary>
        private FpSpread _spr80GGC;

        private SheetView _spr80GGC_Sheet1;
        internal SheetView spr80GGC_Sheet1
        {
            get { return _spr80GGC_Sheet1; }
            set { _spr80GGC_Sheet1 = value; }
        }

        private Label _Label474;
        internal Label Label474
        {
            get { return _Label474; }
            set { _Label474 = value; }
        }

        private FpSpread _spr80DD;

        private SheetView _spr80DD_Sheet1;
        internal SheetView spr80DD_Sheet1
        {
            get { return _spr80DD_Sheet1; }
            set { _spr80DD_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed text box with a generic numbered name.
        /// </summary>
        private TextBox _TextBox3;
        internal TextBox TextBox3
        {
            get { return _TextBox3; }
            set { _TextBox3 = value; }
        }

        private Label _Label64;
        internal Label Label64
        {
            get { return _Label64; }
            set { _Label64 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtDPIITRegNo;
        internal TextBox txtDPIITRegNo
        {
            get { return _txtDPIITRegNo; }
            set { _txtDPIITRegNo = value; }
        }

        private Label _Label475;
        internal Label Label475
        {
            get { return _Label475; }
            set { _Label475 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtPanofStartUp;
        internal TextBox txtPanofStartUp
        {
            get { return _txtPanofStartUp; }
            set { _txtPanofStartUp = value; }
        }

        private Label _Label476;
        internal Label Label476
        {
            get { return _Label476; }
            set { _Label476 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cboITRDueDate;
        internal ComboBox cboITRDueDate
        {
            get { return _cboITRDueDate; }
            set { _cboITRDueDate = value; }
        }

        private Label _Label477;
        internal Label Label477
        {
            get { return _Label477; }
            set { _Label477 = value; }
        }

        private Label _Label480;
        internal Label Label480
        {
            get { return _Label480; }
            set { _Label480 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _spr80U;

        private SheetView _spr80U_Sheet1;
        internal SheetView spr80U_Sheet1
        {
            get { return _spr80U_Sheet1; }
            set { _spr80U_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed check boxes. Checked starts false unless set otherwise.
        /// </summary>
        private CheckBox _chkprintdate;
        internal CheckBox chkprintdate
        {
            get { return _chkprintdate; }
            set { _chkprintdate = value; }
        }

        private CheckBox _ChkuploadITR;
        internal CheckBox ChkuploadITR
        {
            get { return _ChkuploadITR; }
            set { _ChkuploadITR = value; }
        }

        /// <summary>
        /// Private check box with no wrapper, between two exposed ones.
        /// </summary>
        private CheckBox _chkEditGCSetoff;

        /// <summary>
        /// Exposed check box.
        /// </summary>
        private CheckBox _chkPDF;
        internal CheckBox chkPDF
        {
            get { return _chkPDF; }
            set { _chkPDF = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTot115AD;
        internal TextBox txtTot115AD
        {
            get { return _txtTot115AD; }
            set { _txtTot115AD = value; }
        }

        private Label _Label479;
        internal Label Label479
        {
            get { return _Label479; }
            set { _Label479 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTot112A;
        internal TextBox txtTot112A
        {
            get { return _txtTot112A; }
            set { _txtTot112A = value; }
        }

        private Label _Label332;
        internal Label Label332
        {
            get { return _Label332; }
            set { _Label332 = value; }
        }

        /// <summary>
        /// Exposed text box with a generic numbered name.
        /// </summary>
        private TextBox _TextBox9;
        internal TextBox TextBox9
        {
            get { return _TextBox9; }
            set { _TextBox9 = value; }
        }

        private Label _Label306;
        internal Label Label306
        {
            get { return _Label306; }
            set { _Label306 = value; }
        }

        private Label _Label483;
        internal Label Label483
        {
            get { return _Label483; }
            set { _Label483 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtSTCG20Per;

        private Label _Label484;
        internal Label Label484
        {
            get { return _Label484; }
            set { _Label484 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtLTCG125Per;

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTotalExcessTax;
        internal TextBox txtTotalExcessTax
        {
            get { return _txtTotalExcessTax; }
            set { _txtTotalExcessTax = value; }
        }

        private Label _Label507;
        internal Label Label507
        {
            get { return _Label507; }
            set { _Label507 = value; }
        }

        private Label _Label485;
        internal Label Label485
        {
            get { return _Label485; }
            set { _Label485 = value; }
        }

        private Label _Label486;
        internal Label Label486
        {
            get { return _Label486; }
            set { _Label486 = value; }
        }

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtDividend22f;

        private Label _Label487;
        internal Label Label487
        {
            get { return _Label487; }
            set { _Label487 = value; }
        }

        private Label _Label488;
        internal Label Label488
        {
            get { return _Label488; }
            set { _Label488 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txttotHPInt;
        internal TextBox txttotHPInt
        {
            get { return _txttotHPInt; }
            set { _txttotHPInt = value; }
        }

        private Label _Label489;
        internal Label Label489
        {
            get { return _Label489; }
            set { _Label489 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprHPInterest;

        private SheetView _sprHPInterest_Sheet1;
        internal SheetView sprHPInterest_Sheet1
        {
            get { return _sprHPInterest_Sheet1; }
            set { _sprHPInterest_Sheet1 = value; }
        }

        private Label _Label490;
        internal Label Label490
        {
            get { return _Label490; }
            set { _Label490 = value; }
        }

        private Label _Label491;
        internal Label Label491
        {
            get { return _Label491; }
            set { _Label491 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet and the total text box below are exposed.
        /// </summary>
        private FpSpread _spr80CDetails;

        private SheetView _spr80CDetails_Sheet1;
        internal SheetView spr80CDetails_Sheet1
        {
            get { return _spr80CDetails_Sheet1; }
            set { _spr80CDetails_Sheet1 = value; }
        }

        private TextBox _txtTot80C;
        internal TextBox txtTot80C
        {
            get { return _txtTot80C; }
            set { _txtTot80C = value; }
        }

        private Label _Label492;
        internal Label Label492
        {
            get { return _Label492; }
            set { _Label492 = value; }
        }

        private Label _Label493;
        internal Label Label493
        {
            get { return _Label493; }
            set { _Label493 = value; }
        }

        /// <summary>
        /// Exposed text boxes for 80EE and 80E totals.
        /// </summary>
        private TextBox _txtTot80EE;
        internal TextBox txtTot80EE
        {
            get { return _txtTot80EE; }
            set { _txtTot80EE = value; }
        }

        private Label _Label494;
        internal Label Label494
        {
            get { return _Label494; }
            set { _Label494 = value; }
        }

        private TextBox _txtTot80E;
        internal TextBox txtTot80E
        {
            get { return _txtTot80E; }
            set { _txtTot80E = value; }
        }

        private Label _Label495;
        internal Label Label495
        {
            get { return _Label495; }
            set { _Label495 = value; }
        }

        private Label _Label496;
        internal Label Label496
        {
            get { return _Label496; }
            set { _Label496 = value; }
        }

        /// <summary>
        /// sprInt80EE and sprInt80E keep their controls private and expose their sheets.
        /// </summary>
        private FpSpread _sprInt80EE;

        private SheetView _sprInt80EE_Sheet1;
        internal SheetView sprInt80EE_Sheet1
        {
            get { return _sprInt80EE_Sheet1; }
            set { _sprInt80EE_Sheet1 = value; }
        }

        private FpSpread _sprInt80E;

        private SheetView _sprInt80E_Sheet1;
        internal SheetView sprInt80E_Sheet1
        {
            get { return _sprInt80E_Sheet1; }
            set { _sprInt80E_Sheet1 = value; }
        }

        private Label _Label497;
        internal Label Label497
        {
            get { return _Label497; }
            set { _Label497 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTot80EEB;
        internal TextBox txtTot80EEB
        {
            get { return _txtTot80EEB; }
            set { _txtTot80EEB = value; }
        }

        private Label _Label498;
        internal Label Label498
        {
            get { return _Label498; }
            set { _Label498 = value; }
        }

        private Label _Label499;
        internal Label Label499
        {
            get { return _Label499; }
            set { _Label499 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprInt80EEA;

        private SheetView _sprInt80EEA_Sheet1;
        internal SheetView sprInt80EEA_Sheet1
        {
            get { return _sprInt80EEA_Sheet1; }
            set { _sprInt80EEA_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txt80EEAStampValue;
        internal TextBox txt80EEAStampValue
        {
            get { return _txt80EEAStampValue; }
            set { _txt80EEAStampValue = value; }
        }

        /// <summary>
        /// Exposed label.
        /// </summary>
        private Label _lbl80EEA;
        internal Label lbl80EEA
        {
            get { return _lbl80EEA; }
            set { _lbl80EEA = value; }
        }

        private Label _Label500;
        internal Label Label500
        {
            get { return _Label500; }
            set { _Label500 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTot80EEA;
        internal TextBox txtTot80EEA
        {
            get { return _txtTot80EEA; }
            set { _txtTot80EEA = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprInt80EEB;

        private SheetView _sprInt80EEB_Sheet1;
        internal SheetView sprInt80EEB_Sheet1
        {
            get { return _sprInt80EEB_Sheet1; }
            set { _sprInt80EEB_Sheet1 = value; }
        }

        /// <summary>
        /// Four health insurance spreads; each keeps the control private and exposes the sheet.
        /// </summary>
        private FpSpread _spr80DHealthIns2a;

        private SheetView _spr80DHealthIns2a_Sheet1;
        internal SheetView spr80DHealthIns2a_Sheet1
        {
            get { return _spr80DHealthIns2a_Sheet1; }
            set { _spr80DHealthIns2a_Sheet1 = value; }
        }

        private FpSpread _spr80DHealthIns1a;

        private SheetView _spr80DHealthIns1a_Sheet1;
        internal SheetView spr80DHealthIns1a_Sheet1
        {
            get { return _spr80DHealthIns1a_Sheet1; }
            set { _spr80DHealthIns1a_Sheet1 = value; }
        }

        private FpSpread _spr80DHealthIns1b;

        private SheetView _spr80DHealthIns1b_Sheet1;
        internal SheetView spr80DHealthIns1b_Sheet1
        {
            get { return _spr80DHealthIns1b_Sheet1; }
            set { _spr80DHealthIns1b_Sheet1 = value; }
        }

        private FpSpread _spr80DHealthIns2b;

        private SheetView _spr80DHealthIns2b_Sheet1;
        internal SheetView spr80DHealthIns2b_Sheet1
        {
            get { return _spr80DHealthIns2b_Sheet1; }
            set { _spr80DHealthIns2b_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed combo box.
        /// </summary>
        private ComboBox _cbo80DDBDiseaseName;
        internal ComboBox cbo80DDBDiseaseName
        {
            get { return _cbo80DDBDiseaseName; }
            set { _cbo80DDBDiseaseName = value; }
        }

        private Label _Label501;
        internal Label Label501
        {
            get { return _Label501; }
            set { _Label501 = value; }
        }

        /// <summary>
        /// Private spread control; its sheet is exposed.
        /// </summary>
        private FpSpread _sprHRACalculation;

        private SheetView _sprHRACalculation_Sheet1;
        internal SheetView sprHRACalculation_Sheet1
        {
            get { return _sprHRACalculation_Sheet1; }
            set { _sprHRACalculation_Sheet1 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txt80GG10BAAckNo;
        internal TextBox txt80GG10BAAckNo
        {
            get { return _txt80GG10BAAckNo; }
            set { _txt80GG10BAAckNo = value; }
        }

        private Label _Label502;
        internal Label Label502
        {
            get { return _Label502; }
            set { _Label502 = value; }
        }

        /// <summary>
        /// Exposed text box.
        /// </summary>
        private TextBox _txtTotalLTCGImmblPrprty;
        internal TextBox txtTotalLTCGImmblPrprty
        {
            get { return _txtTotalLTCGImmblPrprty; }
            set { _txtTotalLTCGImmblPrprty = value; }
        }

        /// <summary>
        /// Two exposed text boxes.
        /// </summary>
        private TextBox _txtForm10CCEAckno;
        internal TextBox txtForm10CCEAckno
        {
            get { return _txtForm10CCEAckno; }
            set { _txtForm10CCEAckno = value; }
        }

        private Label _Label504;
        internal Label Label504
        {
            get { return _Label504; }
            set { _Label504 = value; }
        }

        private TextBox _txtForm10CCDAckno;
        internal TextBox txtForm10CCDAckno
        {
            get { return _txtForm10CCDAckno; }
            set { _txtForm10CCDAckno = value; }
        }

        private Label _Label503;
        internal Label Label503
        {
            get { return _Label503; }
            set { _Label503 = value; }
        }

        /// <summary>
        /// Private check box, link label and picture box, none with a wrapper.
        /// </summary>
        private CheckBox _ChkMaxMin;

        private LinkLabel _LinkRefBFLA;

        private PictureBox _piclocknewregime;

        private Label _Label512;
        internal Label Label512
        {
            get { return _Label512; }
            set { _Label512 = value; }
        }

        private Label _Label511;
        internal Label Label511
        {
            get { return _Label511; }
            set { _Label511 = value; }
        }

        private Label _Label510;
        internal Label Label510
        {
            get { return _Label510; }
            set { _Label510 = value; }
        }

        private Label _Label509;
        internal Label Label509
        {
            get { return _Label509; }
            set { _Label509 = value; }
        }

        private Label _Label508;
        internal Label Label508
        {
            get { return _Label508; }
            set { _Label508 = value; }
        }

        /// <summary>
        /// Private link label; its link text raises LinkClicked.
        /// </summary>
        private LinkLabel _LinkLabel2;

        /// <summary>
        /// Private button with no wrapper.
        /// </summary>
        private Button _btnRecal87A;

        /// <summary>
        /// Exposed check box.
        /// </summary>
        private CheckBox _ChkManual;
        internal CheckBox ChkManual
        {
            get { return _ChkManual; }
            set { _ChkManual = value; }
        }

        private Label _Label303;
        internal Label Label303
        {
            get { return _Label303; }
            set { _Label303 = value; }
        }

        /// <summary>
        /// Second set of address fields (four lines, state, PIN and city), all exposed through
        /// plain wrappers and separate from the first address fields declared earlier.
        /// </summary>
        private TextBox _txtSecAddress2;
        internal TextBox txtSecAddress2
        {
            get { return _txtSecAddress2; }
            set { _txtSecAddress2 = value; }
        }

        private Label _Label514;
        internal Label Label514
        {
            get { return _Label514; }
            set { _Label514 = value; }
        }

        private ComboBox _cboState1;
        internal ComboBox cboState1
        {
            get { return _cboState1; }
            set { _cboState1 = value; }
        }

        private TextBox _txtSecAddress4;
        internal TextBox txtSecAddress4
        {
            get { return _txtSecAddress4; }
            set { _txtSecAddress4 = value; }
        }

        private TextBox _txtPIN1;
        internal TextBox txtPIN1
        {
            get { return _txtPIN1; }
            set { _txtPIN1 = value; }
        }

        private TextBox _txtCity1;
        internal TextBox txtCity1
        {
            get { return _txtCity1; }
            set { _txtCity1 = value; }
        }

        private TextBox _txtSecAddress3;
        internal TextBox txtSecAddress3
        {
            get { return _txtSecAddress3; }
            set { _txtSecAddress3 = value; }
        }

        private TextBox _txtSecAddress1;
        internal TextBox txtSecAddress1
        {
            get { return _txtSecAddress1; }
            set { _txtSecAddress1 = value; }
        }

        /// <summary>
        /// From here to the last control, every field is private with no wrapper, so none can be
        /// reached from outside this class.
        /// </summary>
        private Label _Label516;

        private Label _Label517;

        private Label _Label518;

        private Label _Label519;

        private Label _Label520;

        private Label _Label521;

        /// <summary>
        /// Private label.
        /// </summary>
        private Label _lblAdhar;

        /// <summary>
        /// Private combo box. SelectedIndex is -1 until a choice is made.
        /// </summary>
        private ComboBox _cboEmployerCategory;

        private Label _Label522;

        private Label _Label206;

        /// <summary>
        /// Private text boxes for representative contact details.
        /// </summary>
        private TextBox _txtReprMobile;

        private Label _Label2;

        private TextBox _txtReprEmail;

        /// <summary>
        /// Private text box and combo box for a second zip code and country.
        /// </summary>
        private TextBox _txtZipCode1;

        private Label _Label46;

        private ComboBox _cboCountry1;

        private Label _Label49;

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtInt234I;

        private Label _Label170;

        /// <summary>
        /// Private spread control with a private sheet. Unlike most sheets here, this sheet has no
        /// wrapper.
        /// </summary>
        private FpSpread _spr80cccPensionfund;

        private SheetView _spr80cccPensionfund_Sheet1;

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtTot80CCC;

        /// <summary>
        /// Private combo box.
        /// </summary>
        private ComboBox _cboSecAdd;

        private Label _Label478;

        private Label _Label30;

        /// <summary>
        /// Typed as MaskedTextBox even though its prefix matches the plain text boxes, so mask
        /// rules apply. With the default IncludeLiterals format, its Text keeps the mask's literal
        /// characters.
        /// </summary>
        private MaskedTextBox _txtTaxReliefAY;

        /// <summary>
        /// Private spread control and private sheet, neither with a wrapper.
        /// </summary>
        private FpSpread _sprPRANNo;

        private SheetView _sprPRANNo_Sheet1;

        /// <summary>
        /// Private text box.
        /// </summary>
        private TextBox _txtDTAATotal1;

        private Label _Label85;

        private Label _Label31;

        /// <summary>
        /// String state fields, all null until assigned. Calling a member on one, such as .Length
        /// or .Trim(), before assignment throws NullReferenceException; string.IsNullOrEmpty
        /// accepts null.
        /// </summary>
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
        /// <summary>
        /// Defaults to false like any bool field; the three flags after it are also set to false
        /// explicitly, which gives the same starting value.
        /// </summary>
        private bool blnLoadFormITR;
        private bool blnNonAck = false;
        private bool blnSaveReturn = false;
        private bool blnNewTaxRegime = false;
        /// <summary>
        /// Doubles start at 0.0. Being binary floating point, they cannot hold most decimal
        /// fractions exactly: 0.1 + 0.2 gives 0.30000000000000004, so sums of amounts may need
        /// rounding before display or comparison.
        /// </summary>
        private double dblDTAAInc;
        private double dblDTAATax;
        /// <summary>
        /// Two private compile-time constants with distinct values 1 and 2, so a method that
        /// receives one can tell them apart. Being const, each use is replaced by the literal value
        /// when compiled.
        /// </summary>
        private const int ROMAN_CAPITAL = 1;
        private const int ROMAN_SMALL = 2;
        /// <summary>
        /// Null until a DataTable is assigned. Reading Rows or Columns before that throws
        /// NullReferenceException.
        /// </summary>
        private System.Data.DataTable dt1;
        /// <summary>
        /// A short holds -32768 to 32767. In the default unchecked context, adding 1 to 32767 wraps
        /// to -32768 without an exception.
        /// </summary>
        private short intM;
        /// <summary>
        /// Five more DataTable references, each null until assigned.
        /// </summary>
        private System.Data.DataTable dtTaxDetails;
        private System.Data.DataTable dtAssesseeInfo;
        private System.Data.DataTable dtSal_89A;
        private System.Data.DataTable dtLTCG_Improve;
        private System.Data.DataTable dtESOP;
        /// <summary>
        /// Doubles that all start at 0.0. Math.Round on a double rounds halves to the even
        /// neighbour by default, so Math.Round(2.5) is 2 and Math.Round(3.5) is 4; pass
        /// MidpointRounding.AwayFromZero to get 3 for 2.5.
        /// </summary>
        private double dblDividendIncome115AD1I;
        private double dblDividendIncome115A1AA;
        private double dblDividendIncome115AC1B;
        private double dblDividendIncome115ACA1A;
        private double dblLTCGBuyBackShare10;
        private double dblLTCGBuyBackShare125;
        private double dblSTCGBuyBackShare20;
        private double dblSTCGBuyBackShare30;
        private double dblSTCGBuyBackShareApp;
        private double dblDeemedSecLTCGYesBE;
        private double dblDeemedSecLTCGNoAE;
        /// <summary>
        /// Starts false, like every bool field.
        /// </summary>
        private bool blnRecalculate87ARebate;
        /// <summary>
        /// Six more doubles, all 0.0 until assigned. Because these are instance fields, each open
        /// form keeps its own copies.
        /// </summary>
        private double dblSTCG20;
        private double dblSTCG30;
        private double dblSTCGApp;
        private double dblSTCGDTAA;
        private double dblLTCGDTAA;
        private double dblLTCG125;
    }
}
