/*
 * Declares the state and control fields of a Windows Forms form. It holds public flags and strings
 * that any code with a reference to the form can set or read, and private flags, strings, counters
 * and DataTables. It also holds a large set of control fields: panels, a tab control and ten tab
 * pages, text, masked, combo and check boxes, labels, picture boxes, buttons, a link label,
 * context menu items and FarPoint Spread grids, each grid paired with a SheetView. Every control
 * field carries AccessedThroughProperty naming the property through which it is reached. No field
 * has an initializer, so references start null, bools false and numbers zero until assigned.
 */
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR1_25 : Form
	{
		/// <summary>
		/// Typed as the IContainer interface. An IContainer disposes each component added to it
		/// when the container itself is disposed, so components tie their lifetime to the form only
		/// through an assigned container. With no initializer it stays null until assigned, and any
		/// reader must allow for that.
		/// </summary>
		private IContainer components;

		/// <summary>
		/// A public field, not a property, so any code holding the form can overwrite it directly
		/// and no event or validation runs on change. It starts false. bln80EEDetails,
		/// bln80EEADetails and bln80EEBDetails below follow the same rule and are independent:
		/// setting one leaves the other three unchanged.
		/// </summary>
		public bool bln80EDetails;

		public bool bln80EEDetails;

		public bool bln80EEADetails;

		public bool bln80EEBDetails;

		/// <summary>
		/// A public string with no initializer, so it is null, not empty, until assigned. Passing
		/// it to System.IO path or file methods before it is set hands them null, and those methods
		/// throw ArgumentNullException for a null path.
		/// </summary>
		public string filePath;

		/// <summary>
		/// Public and null by default like filePath. No format or range check applies when it is
		/// written, so it holds whatever text the writer supplies.
		/// </summary>
		public string strAssessmentYear;

		/// <summary>
		/// This field and streReturnFileRevised, streReturnFileIntimation and
		/// streReturnFileDefective below are four separate public strings. Assigning one leaves the
		/// others null or at their earlier value, so each must be set on its own.
		/// </summary>
		public string streReturnFile;

		public string streReturnFileRevised;

		public string streReturnFileIntimation;

		public string streReturnFileDefective;

		/// <summary>
		/// The private flags from here through blnNonAck can only be read or written by members of
		/// frmITR1_25, and each starts false.
		/// </summary>
		private bool blnSaveReturn;

		/// <summary>
		/// blnLoadFormITR and blnFormLoad further down are distinct fields. Setting one never
		/// changes the other, so code that tests one does not see a change made to the other.
		/// </summary>
		private bool blnLoadFormITR;

		/// <summary>
		/// A plain bool with no link to cboNewTaxRegime or cboNewregmOUT. It does not follow a
		/// combo's selection by itself, and any agreement between them holds only where code
		/// assigns it.
		/// </summary>
		private bool blnNewTaxRegime;

		/// <summary>
		/// This field and the private strings below through strVerDate are null until assigned.
		/// Calling an instance method such as Trim or Length on one of them before then throws
		/// NullReferenceException.
		/// </summary>
		private string strITRtoolTip;

		private string strResStatus;

		private string strAckNo;

		private string strAckDate;

		/// <summary>
		/// A private string like its neighbours, null until assigned and reachable only from
		/// members of the form.
		/// </summary>
		private string strefilingPwd;

		private string strVerDate;

		/// <summary>
		/// A DataTable reference that is null until a table is assigned. Reading Rows or Columns
		/// before then throws NullReferenceException, and an assigned but empty table has a
		/// Rows.Count of zero.
		/// </summary>
		private DataTable dtTaxDetails;

		/// <summary>
		/// A separate DataTable field from dtTaxDetails. Assigning a table to one does not fill the
		/// other, unless both are given the same instance, in which case changes through either
		/// name show in both.
		/// </summary>
		private DataTable dtAssesseeInfo;

		/// <summary>
		/// Independent of blnLoadFormITR above; both start false.
		/// </summary>
		private bool blnFormLoad;

		private bool blnNonAck;

		/// <summary>
		/// A private string, null until assigned.
		/// </summary>
		private string textpattern;

		private int i;

		private int j;

		private BackgroundWorker bw;

		private DataTable dt1;

		/// <summary>
		/// A short holds -32768 to 32767. Arithmetic on shorts yields int, so storing a result back
		/// needs an explicit cast, and in an unchecked context a cast of an int such as 40000 wraps
		/// to -25536 instead of failing.
		/// </summary>
		private short intM;

		/// <summary>
		/// The field: target puts AccessedThroughProperty on the backing field itself. Its
		/// argument, here Panel1, names the property through which the field is meant to be
		/// reached. Every control field below repeats the pattern with its own name, so reads and
		/// writes of a control should go through that property rather than the underscore field.
		/// </summary>
		[field: AccessedThroughProperty("Panel1")]
		private Panel _Panel1;

		[field: AccessedThroughProperty("Panel2")]
		private Panel _Panel2;

		/// <summary>
		/// A TabControl shows one page at a time, chosen by SelectedIndex or SelectedTab. The page
		/// order on screen comes from its TabPages collection, not from the order of field
		/// declarations here.
		/// </summary>
		[field: AccessedThroughProperty("ITRTab")]
		private TabControl _ITRTab;

		/// <summary>
		/// TabPage1 to TabPage6 are declared here and TabPage7 to TabPage10 much further down, ten
		/// TabPage fields in all. A page is shown in ITRTab only while it is in that control's
		/// TabPages collection.
		/// </summary>
		[field: AccessedThroughProperty("TabPage1")]
		private TabPage _TabPage1;

		[field: AccessedThroughProperty("TabPage2")]
		private TabPage _TabPage2;

		[field: AccessedThroughProperty("TabPage3")]
		private TabPage _TabPage3;

		[field: AccessedThroughProperty("TabPage4")]
		private TabPage _TabPage4;

		[field: AccessedThroughProperty("TabPage5")]
		private TabPage _TabPage5;

		[field: AccessedThroughProperty("TabPage6")]
		private TabPage _TabPage6;

		/// <summary>
		/// A MaskedTextBox with the default TextMaskFormat of IncludeLiterals returns the mask's
		/// literal characters in Text even when the user has typed nothing. Empty-looking input
		/// therefore need not read as an empty string, and MaskCompleted tells whether every
		/// required position is filled.
		/// </summary>
		[field: AccessedThroughProperty("mskDOB")]
		private MaskedTextBox _mskDOB;

		[field: AccessedThroughProperty("Label8")]
		private Label _Label8;

		/// <summary>
		/// txtLastName, txtMiddleName and txtFirstName are separate TextBoxes. A TextBox's Text
		/// returns an empty string rather than null when nothing is entered.
		/// </summary>
		[field: AccessedThroughProperty("txtLastName")]
		private TextBox _txtLastName;

		[field: AccessedThroughProperty("txtMiddleName")]
		private TextBox _txtMiddleName;

		[field: AccessedThroughProperty("txtFirstName")]
		private TextBox _txtFirstName;

		[field: AccessedThroughProperty("Label6")]
		private Label _Label6;

		[field: AccessedThroughProperty("Label5")]
		private Label _Label5;

		[field: AccessedThroughProperty("Label13")]
		private Label _Label13;

		[field: AccessedThroughProperty("Label12")]
		private Label _Label12;

		[field: AccessedThroughProperty("Label11")]
		private Label _Label11;

		[field: AccessedThroughProperty("Label10")]
		private Label _Label10;

		[field: AccessedThroughProperty("Label9")]
		private Label _Label9;

		[field: AccessedThroughProperty("Label17")]
		private Label _Label17;

		[field: AccessedThroughProperty("Label15")]
		private Label _Label15;

		[field: AccessedThroughProperty("Label14")]
		private Label _Label14;

		/// <summary>
		/// While no item is chosen, a ComboBox reports SelectedIndex -1 and SelectedItem null, so
		/// code reading cboState must handle both before indexing or casting.
		/// </summary>
		[field: AccessedThroughProperty("cboState")]
		private ComboBox _cboState;

		[field: AccessedThroughProperty("txtAddress4")]
		private TextBox _txtAddress4;

		[field: AccessedThroughProperty("txtEmail")]
		private TextBox _txtEmail;

		[field: AccessedThroughProperty("txtPIN")]
		private TextBox _txtPIN;

		[field: AccessedThroughProperty("txtCity")]
		private TextBox _txtCity;

		[field: AccessedThroughProperty("txtAddress3")]
		private TextBox _txtAddress3;

		[field: AccessedThroughProperty("txtAddress1")]
		private TextBox _txtAddress1;

		[field: AccessedThroughProperty("txtMobileNo1")]
		private TextBox _txtMobileNo1;

		[field: AccessedThroughProperty("Label24")]
		private Label _Label24;

		[field: AccessedThroughProperty("Label23")]
		private Label _Label23;

		/// <summary>
		/// Another MaskedTextBox, with the same literal-character behaviour described for mskDOB.
		/// </summary>
		[field: AccessedThroughProperty("txtRetDate")]
		private MaskedTextBox _txtRetDate;

		[field: AccessedThroughProperty("txtAcknowNo")]
		private TextBox _txtAcknowNo;

		/// <summary>
		/// A CheckBox's Checked is a bool. If ThreeState is enabled, CheckState can also be
		/// Indeterminate, which Checked reports as true.
		/// </summary>
		[field: AccessedThroughProperty("chkERI")]
		private CheckBox _chkERI;

		/// <summary>
		/// cboReturnCode is a different ComboBox from cboReturnType further down, and selecting in
		/// one does not change the other.
		/// </summary>
		[field: AccessedThroughProperty("cboReturnCode")]
		private ComboBox _cboReturnCode;

		[field: AccessedThroughProperty("Label28")]
		private Label _Label28;

		[field: AccessedThroughProperty("txtIntermediaryCity")]
		private TextBox _txtIntermediaryCity;

		[field: AccessedThroughProperty("txtIntemediaryName")]
		private TextBox _txtIntemediaryName;

		[field: AccessedThroughProperty("Label35")]
		private Label _Label35;

		[field: AccessedThroughProperty("Label34")]
		private Label _Label34;

		[field: AccessedThroughProperty("Label33")]
		private Label _Label33;

		[field: AccessedThroughProperty("Label32")]
		private Label _Label32;

		[field: AccessedThroughProperty("Label31")]
		private Label _Label31;

		[field: AccessedThroughProperty("Label29")]
		private Label _Label29;

		/// <summary>
		/// txtTotalDeduction through txtSalIncome hold text, not numbers. decimal.Parse throws
		/// FormatException on an empty string, so numeric use of an unfilled box has to treat empty
		/// text separately.
		/// </summary>
		[field: AccessedThroughProperty("txtTotalDeduction")]
		private TextBox _txtTotalDeduction;

		[field: AccessedThroughProperty("txtGrossTotalIncome")]
		private TextBox _txtGrossTotalIncome;

		[field: AccessedThroughProperty("txtOtherIncome")]
		private TextBox _txtOtherIncome;

		[field: AccessedThroughProperty("txtHouseIncome")]
		private TextBox _txtHouseIncome;

		[field: AccessedThroughProperty("txtSalIncome")]
		private TextBox _txtSalIncome;

		/// <summary>
		/// A FarPoint FpSpread control holds its sheets in its Sheets collection. Each sheet is a
		/// SheetView with its own rows, columns and cells. sprDeduction_Sheet1 is a separate field,
		/// and it refers to a sheet of sprDeduction only when that SheetView is in sprDeduction's
		/// Sheets collection. Each spr…/spr…_Sheet1 pair below follows the same rule.
		/// </summary>
		[field: AccessedThroughProperty("sprDeduction")]
		private FpSpread _sprDeduction;

		[field: AccessedThroughProperty("sprDeduction_Sheet1")]
		private SheetView _sprDeduction_Sheet1;

		[field: AccessedThroughProperty("txtTotalIncome")]
		private TextBox _txtTotalIncome;

		[field: AccessedThroughProperty("Label39")]
		private Label _Label39;

		[field: AccessedThroughProperty("Label38")]
		private Label _Label38;

		[field: AccessedThroughProperty("Label37")]
		private Label _Label37;

		[field: AccessedThroughProperty("Label36")]
		private Label _Label36;

		[field: AccessedThroughProperty("Label46")]
		private Label _Label46;

		[field: AccessedThroughProperty("Label44")]
		private Label _Label44;

		[field: AccessedThroughProperty("Label43")]
		private Label _Label43;

		[field: AccessedThroughProperty("Label42")]
		private Label _Label42;

		[field: AccessedThroughProperty("txtInterest234C")]
		private TextBox _txtInterest234C;

		[field: AccessedThroughProperty("txtELgAmtDonationD")]
		private TextBox _txtELgAmtDonationD;

		[field: AccessedThroughProperty("txtELgAmtDonationC")]
		private TextBox _txtELgAmtDonationC;

		[field: AccessedThroughProperty("txtTotEligibleDonat80G")]
		private TextBox _txtTotEligibleDonat80G;

		/// <summary>
		/// A ContextMenuStrip appears for any control whose ContextMenuStrip property points to it,
		/// so mnuInsertRow and mnuDeleteRow belong to one menu that may be attached to more than
		/// one control.
		/// </summary>
		[field: AccessedThroughProperty("mnuOption")]
		private ContextMenuStrip _mnuOption;

		[field: AccessedThroughProperty("mnuInsertRow")]
		private ToolStripMenuItem _mnuInsertRow;

		[field: AccessedThroughProperty("mnuDeleteRow")]
		private ToolStripMenuItem _mnuDeleteRow;

		[field: AccessedThroughProperty("Label2")]
		private Label _Label2;

		[field: AccessedThroughProperty("Label3")]
		private Label _Label3;

		[field: AccessedThroughProperty("Label48")]
		private Label _Label48;

		/// <summary>
		/// sprTDS16AB and sprTDS16A further down are distinct spreads with their own sheets. Rows
		/// added to one do not appear in the other.
		/// </summary>
		[field: AccessedThroughProperty("sprTDS16AB")]
		private FpSpread _sprTDS16AB;

		[field: AccessedThroughProperty("sprTDS16AB_Sheet1")]
		private SheetView _sprTDS16AB_Sheet1;

		/// <summary>
		/// txtTaxPayable, txtTotalTaxPaid, txtSATaxPaid, txtTDSPaid and txtAdvTaxPaid are
		/// independent TextBoxes, and no value flows between them through these declarations.
		/// </summary>
		[field: AccessedThroughProperty("txtTaxPayable")]
		private TextBox _txtTaxPayable;

		[field: AccessedThroughProperty("txtTotalTaxPaid")]
		private TextBox _txtTotalTaxPaid;

		[field: AccessedThroughProperty("txtSATaxPaid")]
		private TextBox _txtSATaxPaid;

		[field: AccessedThroughProperty("txtTDSPaid")]
		private TextBox _txtTDSPaid;

		[field: AccessedThroughProperty("txtAdvTaxPaid")]
		private TextBox _txtAdvTaxPaid;

		[field: AccessedThroughProperty("Label56")]
		private Label _Label56;

		[field: AccessedThroughProperty("Label55")]
		private Label _Label55;

		[field: AccessedThroughProperty("Label54")]
		private Label _Label54;

		[field: AccessedThroughProperty("Label53")]
		private Label _Label53;

		[field: AccessedThroughProperty("Label52")]
		private Label _Label52;

		[field: AccessedThroughProperty("txtTotAmtClaimed")]
		private TextBox _txtTotAmtClaimed;

		[field: AccessedThroughProperty("txtTotTaxDctdOthThanSal")]
		private TextBox _txtTotTaxDctdOthThanSal;

		[field: AccessedThroughProperty("Label49")]
		private Label _Label49;

		[field: AccessedThroughProperty("sprTDS16A")]
		private FpSpread _sprTDS16A;

		[field: AccessedThroughProperty("sprTDS16A_Sheet1")]
		private SheetView _sprTDS16A_Sheet1;

		[field: AccessedThroughProperty("txtRefund")]
		private TextBox _txtRefund;

		[field: AccessedThroughProperty("Label58")]
		private Label _Label58;

		[field: AccessedThroughProperty("txtTotAdvTxAmt")]
		private TextBox _txtTotAdvTxAmt;

		[field: AccessedThroughProperty("Label50")]
		private Label _Label50;

		[field: AccessedThroughProperty("txtTotTaxDeductedFrmSal")]
		private TextBox _txtTotTaxDeductedFrmSal;

		/// <summary>
		/// Same MaskedTextBox rules as mskDOB: literal characters stay in Text unless
		/// TextMaskFormat is changed.
		/// </summary>
		[field: AccessedThroughProperty("mskNoticeDate")]
		private MaskedTextBox _mskNoticeDate;

		[field: AccessedThroughProperty("Label86")]
		private Label _Label86;

		[field: AccessedThroughProperty("Label89")]
		private Label _Label89;

		[field: AccessedThroughProperty("Label88")]
		private Label _Label88;

		/// <summary>
		/// txtTaxPayableAfterRebate and txt87A are plain TextBoxes, so their Text is an empty
		/// string, not null, when unfilled.
		/// </summary>
		[field: AccessedThroughProperty("txtTaxPayableAfterRebate")]
		private TextBox _txtTaxPayableAfterRebate;

		[field: AccessedThroughProperty("txt87A")]
		private TextBox _txt87A;

		[field: AccessedThroughProperty("cboHPType")]
		private ComboBox _cboHPType;

		[field: AccessedThroughProperty("lblFillFrom")]
		private Label _lblFillFrom;

		/// <summary>
		/// txtPAN and txtVerificationPAN further down are two separate MaskedTextBox controls.
		/// Their contents can differ, since nothing in these fields keeps them equal.
		/// </summary>
		[field: AccessedThroughProperty("txtPAN")]
		private MaskedTextBox _txtPAN;

		[field: AccessedThroughProperty("Panel4")]
		private Panel _Panel4;

		[field: AccessedThroughProperty("TabPage7")]
		private TabPage _TabPage7;

		[field: AccessedThroughProperty("txtVerificationPAN")]
		private MaskedTextBox _txtVerificationPAN;

		[field: AccessedThroughProperty("Label4")]
		private Label _Label4;

		[field: AccessedThroughProperty("Label20")]
		private Label _Label20;

		[field: AccessedThroughProperty("Label57")]
		private Label _Label57;

		[field: AccessedThroughProperty("Label45")]
		private Label _Label45;

		[field: AccessedThroughProperty("Label51")]
		private Label _Label51;

		[field: AccessedThroughProperty("Label47")]
		private Label _Label47;

		[field: AccessedThroughProperty("Label60")]
		private Label _Label60;

		[field: AccessedThroughProperty("Label289")]
		private Label _Label289;

		[field: AccessedThroughProperty("Label287")]
		private Label _Label287;

		[field: AccessedThroughProperty("Label286")]
		private Label _Label286;

		[field: AccessedThroughProperty("Label284")]
		private Label _Label284;

		[field: AccessedThroughProperty("Label283")]
		private Label _Label283;

		[field: AccessedThroughProperty("Label282")]
		private Label _Label282;

		[field: AccessedThroughProperty("Label281")]
		private Label _Label281;

		[field: AccessedThroughProperty("Label280")]
		private Label _Label280;

		[field: AccessedThroughProperty("Label279")]
		private Label _Label279;

		/// <summary>
		/// picValidateJson and the PictureBox fields after it through PicSave are not selectable
		/// controls, so they never receive keyboard focus. They react to the mouse through events
		/// such as Click.
		/// </summary>
		[field: AccessedThroughProperty("picValidateJson")]
		private PictureBox _picValidateJson;

		[field: AccessedThroughProperty("PicFillFrmComputation")]
		private PictureBox _PicFillFrmComputation;

		[field: AccessedThroughProperty("PicNonEReturnAckno")]
		private PictureBox _PicNonEReturnAckno;

		[field: AccessedThroughProperty("PicValidateData")]
		private PictureBox _PicValidateData;

		[field: AccessedThroughProperty("PicUploadReturn")]
		private PictureBox _PicUploadReturn;

		[field: AccessedThroughProperty("PicImportJson")]
		private PictureBox _PicImportJson;

		[field: AccessedThroughProperty("PicGenerateJson")]
		private PictureBox _PicGenerateJson;

		[field: AccessedThroughProperty("PicPreview")]
		private PictureBox _PicPreview;

		[field: AccessedThroughProperty("PicSave")]
		private PictureBox _PicSave;

		/// <summary>
		/// sprValidation pairs with sprValidation_Sheet1 under the same Sheets-collection rule as
		/// sprDeduction.
		/// </summary>
		[field: AccessedThroughProperty("sprValidation")]
		private FpSpread _sprValidation;

		[field: AccessedThroughProperty("sprValidation_Sheet1")]
		private SheetView _sprValidation_Sheet1;

		[field: AccessedThroughProperty("Label125")]
		private Label _Label125;

		[field: AccessedThroughProperty("lblAdhar")]
		private Label _lblAdhar;

		/// <summary>
		/// txtAadharNo and txtAadharId further down are two different TextBoxes, and writing one
		/// does not update the other.
		/// </summary>
		[field: AccessedThroughProperty("txtAadharNo")]
		private TextBox _txtAadharNo;

		[field: AccessedThroughProperty("sprSchBA")]
		private FpSpread _sprSchBA;

		[field: AccessedThroughProperty("sprSchBA_Sheet1")]
		private SheetView _sprSchBA_Sheet1;

		[field: AccessedThroughProperty("Label66")]
		private Label _Label66;

		[field: AccessedThroughProperty("txtNoticeNumber")]
		private TextBox _txtNoticeNumber;

		/// <summary>
		/// mnuPreview and mnuPrint are ToolStripMenuItems. An item shows only while it is in some
		/// menu's Items collection.
		/// </summary>
		[field: AccessedThroughProperty("mnuPreview")]
		private ToolStripMenuItem _mnuPreview;

		[field: AccessedThroughProperty("mnuPrint")]
		private ToolStripMenuItem _mnuPrint;

		[field: AccessedThroughProperty("Label92")]
		private Label _Label92;

		/// <summary>
		/// btnNext and btnPrev are ordinary Buttons. Pressing one raises Click and nothing more
		/// unless a handler is attached.
		/// </summary>
		[field: AccessedThroughProperty("btnNext")]
		private Button _btnNext;

		[field: AccessedThroughProperty("btnPrev")]
		private Button _btnPrev;

		[field: AccessedThroughProperty("txtTCSPaid")]
		private TextBox _txtTCSPaid;

		[field: AccessedThroughProperty("Label94")]
		private Label _Label94;

		[field: AccessedThroughProperty("lblDITLogin")]
		private Label _lblDITLogin;

		[field: AccessedThroughProperty("sprExemptIncome")]
		private FpSpread _sprExemptIncome;

		[field: AccessedThroughProperty("sprExemptIncome_Sheet1")]
		private SheetView _sprExemptIncome_Sheet1;

		/// <summary>
		/// sprPreviewTDS is separate from sprTDS16A and sprTDS16AB, with its own sheet, so its rows
		/// are not shared with theirs.
		/// </summary>
		[field: AccessedThroughProperty("sprPreviewTDS")]
		private FpSpread _sprPreviewTDS;

		[field: AccessedThroughProperty("sprPreviewTDS_Sheet1")]
		private SheetView _sprPreviewTDS_Sheet1;

		[field: AccessedThroughProperty("Label98")]
		private Label _Label98;

		[field: AccessedThroughProperty("txtAadharId")]
		private TextBox _txtAadharId;

		[field: AccessedThroughProperty("txtInterest234F")]
		private TextBox _txtInterest234F;

		[field: AccessedThroughProperty("Label90")]
		private Label _Label90;

		/// <summary>
		/// TabPage8, like TabPage9 and TabPage10 below, follows the TabPages-collection rule given
		/// for TabPage1.
		/// </summary>
		[field: AccessedThroughProperty("TabPage8")]
		private TabPage _TabPage8;

		[field: AccessedThroughProperty("Label105")]
		private Label _Label105;

		[field: AccessedThroughProperty("Label104")]
		private Label _Label104;

		[field: AccessedThroughProperty("Label102")]
		private Label _Label102;

		[field: AccessedThroughProperty("Label101")]
		private Label _Label101;

		[field: AccessedThroughProperty("Label100")]
		private Label _Label100;

		[field: AccessedThroughProperty("Label64")]
		private Label _Label64;

		[field: AccessedThroughProperty("Label106")]
		private Label _Label106;

		[field: AccessedThroughProperty("txtSalAllow")]
		private TextBox _txtSalAllow;

		[field: AccessedThroughProperty("txtSalPer")]
		private TextBox _txtSalPer;

		[field: AccessedThroughProperty("txtSal16iaDed")]
		private TextBox _txtSal16iaDed;

		[field: AccessedThroughProperty("txtHPRent")]
		private TextBox _txtHPRent;

		[field: AccessedThroughProperty("txtSal")]
		private TextBox _txtSal;

		[field: AccessedThroughProperty("Label112")]
		private Label _Label112;

		[field: AccessedThroughProperty("Label111")]
		private Label _Label111;

		[field: AccessedThroughProperty("Label110")]
		private Label _Label110;

		[field: AccessedThroughProperty("txtTotalCashDonat80G")]
		private TextBox _txtTotalCashDonat80G;

		[field: AccessedThroughProperty("txtOthDonationD")]
		private TextBox _txtOthDonationD;

		[field: AccessedThroughProperty("txtCashDonationd")]
		private TextBox _txtCashDonationd;

		[field: AccessedThroughProperty("TabPage9")]
		private TabPage _TabPage9;

		/// <summary>
		/// spr80GGA and its sheet are followed by four TextBoxes, txt80GGAOthMode, txt80GGACash,
		/// txt80GGAEligibleDon and txt80GGADonation, none of which is bound to the spread by these
		/// declarations.
		/// </summary>
		[field: AccessedThroughProperty("spr80GGA")]
		private FpSpread _spr80GGA;

		[field: AccessedThroughProperty("spr80GGA_Sheet1")]
		private SheetView _spr80GGA_Sheet1;

		[field: AccessedThroughProperty("Label65")]
		private Label _Label65;

		[field: AccessedThroughProperty("txt80GGAOthMode")]
		private TextBox _txt80GGAOthMode;

		[field: AccessedThroughProperty("txt80GGACash")]
		private TextBox _txt80GGACash;

		[field: AccessedThroughProperty("txt80GGAEligibleDon")]
		private TextBox _txt80GGAEligibleDon;

		[field: AccessedThroughProperty("txt80GGADonation")]
		private TextBox _txt80GGADonation;

		[field: AccessedThroughProperty("cboReturnType")]
		private ComboBox _cboReturnType;

		[field: AccessedThroughProperty("Label22")]
		private Label _Label22;

		/// <summary>
		/// A LinkLabel raises LinkClicked when a link is clicked, and LinkVisited is not set
		/// automatically.
		/// </summary>
		[field: AccessedThroughProperty("LinkLabel1")]
		private LinkLabel _LinkLabel1;

		[field: AccessedThroughProperty("Label75")]
		private Label _Label75;

		/// <summary>
		/// cboElectric and txtElectric, and cboTravelExpenses and txtTravelExpenses below, are
		/// separate controls. A choice in a combo does not change the neighbouring TextBox by
		/// itself.
		/// </summary>
		[field: AccessedThroughProperty("cboElectric")]
		private ComboBox _cboElectric;

		[field: AccessedThroughProperty("cboTravelExpenses")]
		private ComboBox _cboTravelExpenses;

		[field: AccessedThroughProperty("txtElectric")]
		private TextBox _txtElectric;

		[field: AccessedThroughProperty("txtTravelExpenses")]
		private TextBox _txtTravelExpenses;

		[field: AccessedThroughProperty("Label103")]
		private Label _Label103;

		[field: AccessedThroughProperty("Label27")]
		private Label _Label27;

		[field: AccessedThroughProperty("Label91")]
		private Label _Label91;

		[field: AccessedThroughProperty("cboSevenProvo")]
		private ComboBox _cboSevenProvo;

		[field: AccessedThroughProperty("Label87")]
		private Label _Label87;

		[field: AccessedThroughProperty("Label70")]
		private Label _Label70;

		[field: AccessedThroughProperty("Label113")]
		private Label _Label113;

		[field: AccessedThroughProperty("Label114")]
		private Label _Label114;

		[field: AccessedThroughProperty("Label107")]
		private Label _Label107;

		[field: AccessedThroughProperty("Label79")]
		private Label _Label79;

		[field: AccessedThroughProperty("Label74")]
		private Label _Label74;

		[field: AccessedThroughProperty("Label115")]
		private Label _Label115;

		[field: AccessedThroughProperty("Label116")]
		private Label _Label116;

		[field: AccessedThroughProperty("Label117")]
		private Label _Label117;

		[field: AccessedThroughProperty("Label118")]
		private Label _Label118;

		[field: AccessedThroughProperty("Label119")]
		private Label _Label119;

		[field: AccessedThroughProperty("Label120")]
		private Label _Label120;

		[field: AccessedThroughProperty("Label121")]
		private Label _Label121;

		[field: AccessedThroughProperty("Label122")]
		private Label _Label122;

		[field: AccessedThroughProperty("Label123")]
		private Label _Label123;

		/// <summary>
		/// The health-related TextBoxes from here through txtHealthInsPremSlfFam each hold their
		/// own text. Any total such as txtEligibleAmountOfDedn is just another TextBox and is not
		/// computed from them by these fields.
		/// </summary>
		[field: AccessedThroughProperty("txtMedicalExpParentsSrCtzn")]
		private TextBox _txtMedicalExpParentsSrCtzn;

		[field: AccessedThroughProperty("txtPrevHlthChckUpParentsSrCtzn")]
		private TextBox _txtPrevHlthChckUpParentsSrCtzn;

		[field: AccessedThroughProperty("txtHlthInsPremParentsSrCtzn")]
		private TextBox _txtHlthInsPremParentsSrCtzn;

		[field: AccessedThroughProperty("txtPrevHlthChckUpParents")]
		private TextBox _txtPrevHlthChckUpParents;

		[field: AccessedThroughProperty("txtHlthInsPremParents")]
		private TextBox _txtHlthInsPremParents;

		[field: AccessedThroughProperty("txtMedicalExpSlfFamSrCtzn")]
		private TextBox _txtMedicalExpSlfFamSrCtzn;

		[field: AccessedThroughProperty("txtPrevHlthChckUpSlfFamSrCtzn")]
		private TextBox _txtPrevHlthChckUpSlfFamSrCtzn;

		[field: AccessedThroughProperty("txtHlthInsPremSlfFamSrCtzn")]
		private TextBox _txtHlthInsPremSlfFamSrCtzn;

		[field: AccessedThroughProperty("txtPrevHlthChckUpSlfFam")]
		private TextBox _txtPrevHlthChckUpSlfFam;

		[field: AccessedThroughProperty("txtHealthInsPremSlfFam")]
		private TextBox _txtHealthInsPremSlfFam;

		[field: AccessedThroughProperty("txtEligibleAmountOfDedn")]
		private TextBox _txtEligibleAmountOfDedn;

		/// <summary>
		/// cboParentsSeniorCitizenFlag and cboSeniorCitizenFlag are separate ComboBoxes, each
		/// reporting SelectedIndex -1 until an item is chosen.
		/// </summary>
		[field: AccessedThroughProperty("cboParentsSeniorCitizenFlag")]
		private ComboBox _cboParentsSeniorCitizenFlag;

		[field: AccessedThroughProperty("cboSeniorCitizenFlag")]
		private ComboBox _cboSeniorCitizenFlag;

		[field: AccessedThroughProperty("txtSelfAndFamily")]
		private TextBox _txtSelfAndFamily;

		[field: AccessedThroughProperty("txtSelfAndFamilySeniorCitizen")]
		private TextBox _txtSelfAndFamilySeniorCitizen;

		[field: AccessedThroughProperty("txtParentsSeniorCitizen")]
		private TextBox _txtParentsSeniorCitizen;

		[field: AccessedThroughProperty("txtParents")]
		private TextBox _txtParents;

		[field: AccessedThroughProperty("txtDeduction")]
		private TextBox _txtDeduction;

		/// <summary>
		/// cboNewTaxRegime and cboNewregmOUT further down are different ComboBoxes, and neither is
		/// tied to the blnNewTaxRegime flag without assignment.
		/// </summary>
		[field: AccessedThroughProperty("cboNewTaxRegime")]
		private ComboBox _cboNewTaxRegime;

		[field: AccessedThroughProperty("Label62")]
		private Label _Label62;

		[field: AccessedThroughProperty("Label315")]
		private Label _Label315;

		[field: AccessedThroughProperty("sprOSAccruDtls")]
		private FpSpread _sprOSAccruDtls;

		[field: AccessedThroughProperty("sprOSAccruDtls_Sheet1")]
		private SheetView _sprOSAccruDtls_Sheet1;

		[field: AccessedThroughProperty("sprTxPayment")]
		private FpSpread _sprTxPayment;

		[field: AccessedThroughProperty("sprTxPayment_Sheet1")]
		private SheetView _sprTxPayment_Sheet1;

		/// <summary>
		/// cboclauseiv7provisio139i and the spread sprclauseiv7provisio139iType below are
		/// independent controls. Selecting in the combo does not add or remove spread rows by
		/// itself.
		/// </summary>
		[field: AccessedThroughProperty("cboclauseiv7provisio139i")]
		private ComboBox _cboclauseiv7provisio139i;

		[field: AccessedThroughProperty("Label93")]
		private Label _Label93;

		[field: AccessedThroughProperty("sprclauseiv7provisio139iType")]
		private FpSpread _sprclauseiv7provisio139iType;

		[field: AccessedThroughProperty("sprclauseiv7provisio139iType_Sheet1")]
		private SheetView _sprclauseiv7provisio139iType_Sheet1;

		/// <summary>
		/// sprSal89A pairs with its own SheetView, while the relief figures nearby sit in plain
		/// TextBoxes such as txtSalNotified89A and txtIncreliefus89A.
		/// </summary>
		[field: AccessedThroughProperty("sprSal89A")]
		private FpSpread _sprSal89A;

		[field: AccessedThroughProperty("sprSal89A_Sheet1")]
		private SheetView _sprSal89A_Sheet1;

		[field: AccessedThroughProperty("txtSalNotified89A")]
		private TextBox _txtSalNotified89A;

		[field: AccessedThroughProperty("Label59")]
		private Label _Label59;

		[field: AccessedThroughProperty("txtSalOthNotified89A")]
		private TextBox _txtSalOthNotified89A;

		[field: AccessedThroughProperty("Label124")]
		private Label _Label124;

		[field: AccessedThroughProperty("txtIncreliefus89A")]
		private TextBox _txtIncreliefus89A;

		[field: AccessedThroughProperty("Label126")]
		private Label _Label126;

		[field: AccessedThroughProperty("txtIncreliefus89AOS")]
		private TextBox _txtIncreliefus89AOS;

		[field: AccessedThroughProperty("Label127")]
		private Label _Label127;

		[field: AccessedThroughProperty("lblITR1")]
		private Label _lblITR1;

		[field: AccessedThroughProperty("cboNewregmOUT")]
		private ComboBox _cboNewregmOUT;

		[field: AccessedThroughProperty("Label1")]
		private Label _Label1;

		/// <summary>
		/// piclocknewregime is a PictureBox and, like the other picture boxes, cannot take keyboard
		/// focus.
		/// </summary>
		[field: AccessedThroughProperty("piclocknewregime")]
		private PictureBox _piclocknewregime;

		[field: AccessedThroughProperty("Label474")]
		private Label _Label474;

		/// <summary>
		/// spr80DD, spr80GGC and spr80U each pair with their own SheetView. The 80GGC TextBoxes
		/// between them are not bound to spr80GGC by these declarations.
		/// </summary>
		[field: AccessedThroughProperty("spr80DD")]
		private FpSpread _spr80DD;

		[field: AccessedThroughProperty("spr80DD_Sheet1")]
		private SheetView _spr80DD_Sheet1;

		[field: AccessedThroughProperty("txt80GGCOther")]
		private TextBox _txt80GGCOther;

		[field: AccessedThroughProperty("txt80GGCCash")]
		private TextBox _txt80GGCCash;

		[field: AccessedThroughProperty("txt80GGCeligibleamt")]
		private TextBox _txt80GGCeligibleamt;

		[field: AccessedThroughProperty("txt80GGCTotal")]
		private TextBox _txt80GGCTotal;

		[field: AccessedThroughProperty("Label473")]
		private Label _Label473;

		[field: AccessedThroughProperty("spr80GGC")]
		private FpSpread _spr80GGC;

		[field: AccessedThroughProperty("spr80GGC_Sheet1")]
		private SheetView _spr80GGC_Sheet1;

		[field: AccessedThroughProperty("Label480")]
		private Label _Label480;

		[field: AccessedThroughProperty("spr80U")]
		private FpSpread _spr80U;

		[field: AccessedThroughProperty("spr80U_Sheet1")]
		private SheetView _spr80U_Sheet1;

		/// <summary>
		/// cboITRDueDate reports SelectedIndex -1 until an item is chosen, like every ComboBox
		/// here.
		/// </summary>
		[field: AccessedThroughProperty("cboITRDueDate")]
		private ComboBox _cboITRDueDate;

		[field: AccessedThroughProperty("Label466")]
		private Label _Label466;

		/// <summary>
		/// chkprintdate, ChkuploadITR and chkPDF are three independent CheckBoxes, each starting in
		/// whatever state the form's setup gives it.
		/// </summary>
		[field: AccessedThroughProperty("chkprintdate")]
		private CheckBox _chkprintdate;

		[field: AccessedThroughProperty("ChkuploadITR")]
		private CheckBox _ChkuploadITR;

		[field: AccessedThroughProperty("chkPDF")]
		private CheckBox _chkPDF;

		[field: AccessedThroughProperty("Label129")]
		private Label _Label129;

		/// <summary>
		/// txtLTCG112A, txtCGCost and txtCGSale are plain TextBoxes. Numeric use needs parsing,
		/// with empty text treated apart.
		/// </summary>
		[field: AccessedThroughProperty("txtLTCG112A")]
		private TextBox _txtLTCG112A;

		[field: AccessedThroughProperty("txtCGCost")]
		private TextBox _txtCGCost;

		[field: AccessedThroughProperty("txtCGSale")]
		private TextBox _txtCGSale;

		[field: AccessedThroughProperty("Label61")]
		private Label _Label61;

		[field: AccessedThroughProperty("Label99")]
		private Label _Label99;

		[field: AccessedThroughProperty("Label128")]
		private Label _Label128;

		[field: AccessedThroughProperty("Label193")]
		private Label _Label193;

		/// <summary>
		/// sprHRACalculation and sprHPInterest further down each own a separate sheet, and
		/// txttotHPInt is a TextBox not bound to sprHPInterest here.
		/// </summary>
		[field: AccessedThroughProperty("sprHRACalculation")]
		private FpSpread _sprHRACalculation;

		[field: AccessedThroughProperty("sprHRACalculation_Sheet1")]
		private SheetView _sprHRACalculation_Sheet1;

		[field: AccessedThroughProperty("Label212")]
		private Label _Label212;

		[field: AccessedThroughProperty("Label210")]
		private Label _Label210;

		[field: AccessedThroughProperty("txttotHPInt")]
		private TextBox _txttotHPInt;

		[field: AccessedThroughProperty("Label211")]
		private Label _Label211;

		[field: AccessedThroughProperty("sprHPInterest")]
		private FpSpread _sprHPInterest;

		[field: AccessedThroughProperty("sprHPInterest_Sheet1")]
		private SheetView _sprHPInterest_Sheet1;

		[field: AccessedThroughProperty("TabPage10")]
		private TabPage _TabPage10;

		[field: AccessedThroughProperty("Label208")]
		private Label _Label208;

		/// <summary>
		/// txtTot80EE, txtTot80E, txtTot80EEB and txtTot80EEA are TextBoxes, and each spread
		/// sprInt80E, sprInt80EE, sprInt80EEA and sprInt80EEB has its own sheet. No total is linked
		/// to its spread through these fields.
		/// </summary>
		[field: AccessedThroughProperty("txtTot80EE")]
		private TextBox _txtTot80EE;

		[field: AccessedThroughProperty("Label207")]
		private Label _Label207;

		[field: AccessedThroughProperty("txtTot80E")]
		private TextBox _txtTot80E;

		[field: AccessedThroughProperty("Label205")]
		private Label _Label205;

		[field: AccessedThroughProperty("Label204")]
		private Label _Label204;

		[field: AccessedThroughProperty("sprInt80EE")]
		private FpSpread _sprInt80EE;

		[field: AccessedThroughProperty("sprInt80EE_Sheet1")]
		private SheetView _sprInt80EE_Sheet1;

		[field: AccessedThroughProperty("sprInt80E")]
		private FpSpread _sprInt80E;

		[field: AccessedThroughProperty("sprInt80E_Sheet1")]
		private SheetView _sprInt80E_Sheet1;

		[field: AccessedThroughProperty("Label209")]
		private Label _Label209;

		[field: AccessedThroughProperty("txtTot80EEB")]
		private TextBox _txtTot80EEB;

		[field: AccessedThroughProperty("Label206")]
		private Label _Label206;

		[field: AccessedThroughProperty("Label203")]
		private Label _Label203;

		[field: AccessedThroughProperty("sprInt80EEA")]
		private FpSpread _sprInt80EEA;

		[field: AccessedThroughProperty("sprInt80EEA_Sheet1")]
		private SheetView _sprInt80EEA_Sheet1;

		[field: AccessedThroughProperty("txt80EEAStampValue")]
		private TextBox _txt80EEAStampValue;

		[field: AccessedThroughProperty("lbl80EEA")]
		private Label _lbl80EEA;

		[field: AccessedThroughProperty("Label202")]
		private Label _Label202;

		[field: AccessedThroughProperty("txtTot80EEA")]
		private TextBox _txtTot80EEA;

		[field: AccessedThroughProperty("sprInt80EEB")]
		private FpSpread _sprInt80EEB;

		[field: AccessedThroughProperty("sprInt80EEB_Sheet1")]
		private SheetView _sprInt80EEB_Sheet1;

		/// <summary>
		/// The four spr80DHealthIns spreads, 2a, 1a, 1b and 2b, are declared out of name order and
		/// each pairs with its own SheetView, so rows in one are never visible in another.
		/// </summary>
		[field: AccessedThroughProperty("spr80DHealthIns2a")]
		private FpSpread _spr80DHealthIns2a;

		[field: AccessedThroughProperty("spr80DHealthIns2a_Sheet1")]
		private SheetView _spr80DHealthIns2a_Sheet1;

		[field: AccessedThroughProperty("spr80DHealthIns1a")]
		private FpSpread _spr80DHealthIns1a;

		[field: AccessedThroughProperty("spr80DHealthIns1a_Sheet1")]
		private SheetView _spr80DHealthIns1a_Sheet1;

		[field: AccessedThroughProperty("Label130")]
		private Label _Label130;

		[field: AccessedThroughProperty("spr80DHealthIns1b")]
		private FpSpread _spr80DHealthIns1b;

		[field: AccessedThroughProperty("spr80DHealthIns1b_Sheet1")]
		private SheetView _spr80DHealthIns1b_Sheet1;

		[field: AccessedThroughProperty("spr80DHealthIns2b")]
		private FpSpread _spr80DHealthIns2b;

		[field: AccessedThroughProperty("spr80DHealthIns2b_Sheet1")]
		private SheetView _spr80DHealthIns2b_Sheet1;

		[field: AccessedThroughProperty("txtTot80C")]
		private TextBox _txtTot80C;

		[field: AccessedThroughProperty("Label131")]
		private Label _Label131;

		/// <summary>
		/// spr80CDetails pairs with spr80CDetails_Sheet1, and txtTot80C above is a separate
		/// TextBox, not bound to the spread by these fields.
		/// </summary>
		[field: AccessedThroughProperty("spr80CDetails")]
		private FpSpread _spr80CDetails;

		[field: AccessedThroughProperty("spr80CDetails_Sheet1")]
		private SheetView _spr80CDetails_Sheet1;

		/// <summary>
		/// A different TextBox from txtGrossTotalIncome, so the two can hold different text at the
		/// same time.
		/// </summary>
		[field: AccessedThroughProperty("txtGrossTotalIncomeinLTCG112a")]
		private TextBox _txtGrossTotalIncomeinLTCG112a;

		[field: AccessedThroughProperty("Label132")]
		private Label _Label132;
	}
}
