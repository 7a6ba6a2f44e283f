using System;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR4U_24 : System.Windows.Forms.Form
	{
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label134")]
		private System.Windows.Forms.Label _Label134;
		internal virtual System.Windows.Forms.Label Label134
		{
			get { return _Label134; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label134 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label149")]
		private System.Windows.Forms.Label _Label149;
		internal virtual System.Windows.Forms.Label Label149
		{
			get { return _Label149; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label149 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label161")]
		private System.Windows.Forms.Label _Label161;
		internal virtual System.Windows.Forms.Label Label161
		{
			get { return _Label161; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label161 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtSalIncome")]
		private System.Windows.Forms.TextBox _txtSalIncome;
		
		internal virtual System.Windows.Forms.TextBox txtSalIncome
		{
			get { return _txtSalIncome; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtBusinessIncome_TextChanged;
				if (_txtSalIncome != null) {
					_txtSalIncome.TextChanged -= obj;
				}
				
		_txtSalIncome = value;
				if (_txtSalIncome != null) {
					_txtSalIncome.TextChanged += obj;
				}
				
			}
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label162")]
		private System.Windows.Forms.Label _Label162;
		internal virtual System.Windows.Forms.Label Label162
		{
			get { return _Label162; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label162 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtHPUnrealiseRent")]
		private System.Windows.Forms.TextBox _txtHPUnrealiseRent;
		
		internal virtual System.Windows.Forms.TextBox txtHPUnrealiseRent
		{
			get { return _txtHPUnrealiseRent; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtHPAnnu_TextChanged;
				if (_txtHPUnrealiseRent != null) {
					_txtHPUnrealiseRent.TextChanged -= obj;
				}
				
		_txtHPUnrealiseRent = value;
				if (_txtHPUnrealiseRent != null) {
					_txtHPUnrealiseRent.TextChanged += obj;
				}
				
			}
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label163")]
		private System.Windows.Forms.Label _Label163;
		internal virtual System.Windows.Forms.Label Label163
		{
			get { return _Label163; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label163 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("cboEmployerCategory")]
		private System.Windows.Forms.ComboBox _cboEmployerCategory;
		internal virtual System.Windows.Forms.ComboBox cboEmployerCategory
		{
			get { return _cboEmployerCategory; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboEmployerCategory = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label164")]
		private System.Windows.Forms.Label _Label164;
		internal virtual System.Windows.Forms.Label Label164
		{
			get { return _Label164; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label164 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtDed57iia")]
		private System.Windows.Forms.TextBox _txtDed57iia;
		
		internal virtual System.Windows.Forms.TextBox txtDed57iia
		{
			get { return _txtDed57iia; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtDed57iia_TextChanged;
				if (_txtDed57iia != null) {
					_txtDed57iia.TextChanged -= obj;
				}
				
		_txtDed57iia = value;
				if (_txtDed57iia != null) {
					_txtDed57iia.TextChanged += obj;
				}
				
			}
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label165")]
		private System.Windows.Forms.Label _Label165;
		internal virtual System.Windows.Forms.Label Label165
		{
			get { return _Label165; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label165 = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("lblHeader")]
		private System.Windows.Forms.Label _lblHeader;
		internal virtual System.Windows.Forms.Label lblHeader
		{
			get { return _lblHeader; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _lblHeader = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprOS")]
		private FarPoint.Win.Spread.FpSpread _sprOS;
		internal virtual FarPoint.Win.Spread.FpSpread sprOS
		{
			get { return _sprOS; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler obj = sprOS_ComboCloseUp;
				FarPoint.Win.Spread.AdvanceEventHandler objAdvance = sprOS_Advance;
				FarPoint.Win.Spread.ChangeEventHandler objChanged = sprOS_Change;
				EventHandler onClick = sprOS_Enter;
				EventHandler onlevae = sprOS_Leave;
				MouseEventHandler objGotFocus = sprOS_MouseDown;
				if (_sprOS != null) {
					_sprOS.ComboCloseUp -= obj;
					_sprOS.Advance -= objAdvance;
					_sprOS.Change -= objChanged;
					_sprOS.Enter -= onClick;
					_sprOS.Leave -= onlevae;
					_sprOS.MouseDown -= objGotFocus;
				}
				
		_sprOS = value;
				if (_sprOS != null) {
					_sprOS.ComboCloseUp += obj;
					_sprOS.Advance += objAdvance;
					_sprOS.Change += objChanged;
					_sprOS.Enter += onClick;
					_sprOS.Leave += onlevae;
					_sprOS.MouseDown += objGotFocus;
				}
				
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprOS_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprOS_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprOS_Sheet1
		{
			get { return _sprOS_Sheet1; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprOS_Sheet1 = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSalAllowance")]
		private FarPoint.Win.Spread.FpSpread _sprSalAllowance;
		internal virtual FarPoint.Win.Spread.FpSpread sprSalAllowance
		{
			get { return _sprSalAllowance; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler objChanged = sprSalAllowance_Change;
				EventHandler onClick = sprSalAllowance_Enter;
				EventHandler onlevae = sprSalAllowance_Leave;
				FarPoint.Win.Spread.AdvanceEventHandler otjAdvance = sprSalAllowance_Advance;
				MouseEventHandler objGotFocus = sprSalAllowance_MouseDown;
				if (_sprSalAllowance != null) {
					_sprSalAllowance.Change -= objChanged;
					_sprSalAllowance.Enter -= onClick;
					_sprSalAllowance.Leave -= onlevae;
					_sprSalAllowance.Advance -= otjAdvance;
					_sprSalAllowance.MouseDown -= objGotFocus;
				}
				
		_sprSalAllowance = value;
				if (_sprSalAllowance != null) {
					_sprSalAllowance.Change += objChanged;
					_sprSalAllowance.Enter += onClick;
					_sprSalAllowance.Leave += onlevae;
					_sprSalAllowance.Advance += otjAdvance;
					_sprSalAllowance.MouseDown += objGotFocus;
				}
				
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSalAllowance_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSalAllowance_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSalAllowance_Sheet1
		{
			get { return _sprSalAllowance_Sheet1; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprSalAllowance_Sheet1 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label27")]
		private System.Windows.Forms.Label _Label27;
		internal virtual System.Windows.Forms.Label Label27
		{
			get { return _Label27; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label27 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationA")]
		private System.Windows.Forms.TextBox _txtOthDonationA;
		internal virtual System.Windows.Forms.TextBox txtOthDonationA
		{
			get { return _txtOthDonationA; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler objChanged = txtOthDonationA_TextChanged;
				if (_txtOthDonationA != null) {
					_txtOthDonationA.TextChanged -= objChanged;
				}
				
		_txtOthDonationA = value;
				if (_txtOthDonationA != null) {
					_txtOthDonationA.TextChanged += objChanged;
				}
				
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationA")]
		private System.Windows.Forms.TextBox _txtCashDonationA;
		internal virtual System.Windows.Forms.TextBox txtCashDonationA
		{
			get { return _txtCashDonationA; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler objChanged = txtCashDonationA_TextChanged;
				if (_txtCashDonationA != null) {
					_txtCashDonationA.TextChanged -= objChanged;
				}
				
		_txtCashDonationA = value;
				if (_txtCashDonationA != null) {
					_txtCashDonationA.TextChanged += objChanged;
				}
				
			}
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationB")]
		private System.Windows.Forms.TextBox _txtCashDonationB;
		
		internal virtual System.Windows.Forms.TextBox txtCashDonationB
		{
			get { return _txtCashDonationB; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtCashDonationA_TextChanged;
				if (_txtCashDonationB != null) {
					_txtCashDonationB.TextChanged -= obj;
				}
				
		_txtCashDonationB = value;
				if (_txtCashDonationB != null) {
					_txtCashDonationB.TextChanged += obj;
				}
				
			}
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationB")]
		private System.Windows.Forms.TextBox _txtOthDonationB;
		
		internal virtual System.Windows.Forms.TextBox txtOthDonationB
		{
			get { return _txtOthDonationB; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtOthDonationA_TextChanged;
				if (_txtOthDonationB != null) {
					_txtOthDonationB.TextChanged -= obj;
				}
				
		_txtOthDonationB = value;
				if (_txtOthDonationB != null) {
					_txtOthDonationB.TextChanged += obj;
				}
				
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationC")]
		private System.Windows.Forms.TextBox _txtOthDonationC;
		internal virtual System.Windows.Forms.TextBox txtOthDonationC
		{
			get { return _txtOthDonationC; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler objChanged = txtOthDonationA_TextChanged;
				if (_txtOthDonationC != null) {
					_txtOthDonationC.TextChanged -= objChanged;
				}
				
		_txtOthDonationC = value;
				if (_txtOthDonationC != null) {
					_txtOthDonationC.TextChanged += objChanged;
				}
				
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationC")]
		private System.Windows.Forms.TextBox _txtCashDonationC;
		internal virtual System.Windows.Forms.TextBox txtCashDonationC
		{
			get { return _txtCashDonationC; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler objChanged = txtCashDonationA_TextChanged;
				if (_txtCashDonationC != null) {
					_txtCashDonationC.TextChanged -= objChanged;
				}
				
		_txtCashDonationC = value;
				if (_txtCashDonationC != null) {
					_txtCashDonationC.TextChanged += objChanged;
				}
				
			}
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalOthDonat80G")]
		private System.Windows.Forms.TextBox _txtTotalOthDonat80G;
		
		internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
		{
			get { return _txtTotalOthDonat80G; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtTotalOthDonat80G = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalCashDonat80G")]
		private System.Windows.Forms.TextBox _txtTotalCashDonat80G;
		
		internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
		{
			get { return _txtTotalCashDonat80G; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtTotalCashDonat80G = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationD")]
		private System.Windows.Forms.TextBox _txtOthDonationD;
		
		internal virtual System.Windows.Forms.TextBox txtOthDonationD
		{
			get { return _txtOthDonationD; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtOthDonationA_TextChanged;
				if (_txtOthDonationD != null) {
					_txtOthDonationD.TextChanged -= obj;
				}
				
		_txtOthDonationD = value;
				if (_txtOthDonationD != null) {
					_txtOthDonationD.TextChanged += obj;
				}
				
			}
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationd")]
		private System.Windows.Forms.TextBox _txtCashDonationd;
		
		internal virtual System.Windows.Forms.TextBox txtCashDonationd
		{
			get { return _txtCashDonationd; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtCashDonationA_TextChanged;
				if (_txtCashDonationd != null) {
					_txtCashDonationd.TextChanged -= obj;
				}
				
		_txtCashDonationd = value;
				if (_txtCashDonationd != null) {
					_txtCashDonationd.TextChanged += obj;
				}
				
			}
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("mskReprPAN")]
		private System.Windows.Forms.TextBox _mskReprPAN;
		
		internal virtual System.Windows.Forms.TextBox mskReprPAN
		{
			get { return _mskReprPAN; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _mskReprPAN = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtReprAddress")]
		private System.Windows.Forms.TextBox _txtReprAddress;
		
		internal virtual System.Windows.Forms.TextBox txtReprAddress
		{
			get { return _txtReprAddress; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtReprAddress = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtReprName")]
		private System.Windows.Forms.TextBox _txtReprName;
		
		internal virtual System.Windows.Forms.TextBox txtReprName
		{
			get { return _txtReprName; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtReprName = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label21")]
		private System.Windows.Forms.Label _Label21;
		internal virtual System.Windows.Forms.Label Label21
		{
			get { return _Label21; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label21 = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label25")]
		private System.Windows.Forms.Label _Label25;
		internal virtual System.Windows.Forms.Label Label25
		{
			get { return _Label25; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label25 = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label26")]
		private System.Windows.Forms.Label _Label26;
		internal virtual System.Windows.Forms.Label Label26
		{
			get { return _Label26; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label26 = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label117")]
		private System.Windows.Forms.Label _Label117;
		internal virtual System.Windows.Forms.Label Label117
		{
			get { return _Label117; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label117 = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label135")]
		private System.Windows.Forms.Label _Label135;
		internal virtual System.Windows.Forms.Label Label135
		{
			get { return _Label135; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label135 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("cboRepCapacity")]
		private System.Windows.Forms.ComboBox _cboRepCapacity;
		internal virtual System.Windows.Forms.ComboBox cboRepCapacity
		{
			get { return _cboRepCapacity; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboRepCapacity = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label166")]
		private System.Windows.Forms.Label _Label166;
		internal virtual System.Windows.Forms.Label Label166
		{
			get { return _Label166; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label166 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("cboAsseseeRepFlg")]
		private System.Windows.Forms.ComboBox _cboAsseseeRepFlg;
		internal virtual System.Windows.Forms.ComboBox cboAsseseeRepFlg
		{
			get { return _cboAsseseeRepFlg; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboAsseseeRepFlg = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("LinkLabel1")]
		private LinkLabel _LinkLabel1;
		internal virtual LinkLabel LinkLabel1
		{
			get
			{
				return _LinkLabel1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				LinkLabelLinkClickedEventHandler obj = LinkLabel1_LinkClicked;
				if (_LinkLabel1 != null)
				{
					_LinkLabel1.LinkClicked -= obj;
				}
				_LinkLabel1 = value;
				if (_LinkLabel1 != null)
				{
					_LinkLabel1.LinkClicked += obj;
				}
			}
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label4")]
		private System.Windows.Forms.Label _Label4;
		internal virtual System.Windows.Forms.Label Label4
		{
			get { return _Label4; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label4 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label59")]
		private System.Windows.Forms.Label _Label59;
		internal virtual System.Windows.Forms.Label Label59
		{
			get { return _Label59; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label59 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("cboElectric")]
		private System.Windows.Forms.ComboBox _cboElectric;
		internal virtual System.Windows.Forms.ComboBox cboElectric
		{
			get { return _cboElectric; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboElectric = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("cboTravelExpenses")]
		private System.Windows.Forms.ComboBox _cboTravelExpenses;
		internal virtual System.Windows.Forms.ComboBox cboTravelExpenses
		{
			get { return _cboTravelExpenses; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboTravelExpenses = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("cboDiposited1Crore")]
		private System.Windows.Forms.ComboBox _cboDiposited1Crore;
		internal virtual System.Windows.Forms.ComboBox cboDiposited1Crore
		{
			get { return _cboDiposited1Crore; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboDiposited1Crore = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtElectric")]
		private System.Windows.Forms.TextBox _txtElectric;
		internal virtual System.Windows.Forms.TextBox txtElectric
		{
			get { return _txtElectric; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtElectric = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTravelExpenses")]
		private System.Windows.Forms.TextBox _txtTravelExpenses;
		internal virtual System.Windows.Forms.TextBox txtTravelExpenses
		{
			get { return _txtTravelExpenses; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtTravelExpenses = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtDiposited1Crore")]
		private System.Windows.Forms.TextBox _txtDiposited1Crore;
		internal virtual System.Windows.Forms.TextBox txtDiposited1Crore
		{
			get { return _txtDiposited1Crore; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtDiposited1Crore = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label62")]
		private System.Windows.Forms.Label _Label62;
		internal virtual System.Windows.Forms.Label Label62
		{
			get { return _Label62; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label62 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label63")]
		private System.Windows.Forms.Label _Label63;
		internal virtual System.Windows.Forms.Label Label63
		{
			get { return _Label63; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label63 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label64")]
		private System.Windows.Forms.Label _Label64;
		internal virtual System.Windows.Forms.Label Label64
		{
			get { return _Label64; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label64 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label66")]
		private System.Windows.Forms.Label _Label66;
		internal virtual System.Windows.Forms.Label Label66
		{
			get { return _Label66; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label66 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("cboSevenProvo")]
		private System.Windows.Forms.ComboBox _cboSevenProvo;
		internal virtual System.Windows.Forms.ComboBox cboSevenProvo
		{
			get
			{
				return _cboSevenProvo;
			}

			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = cboSevenProvo_SelectedIndexChanged;
				if (_cboSevenProvo != null)
				{
					_cboSevenProvo.SelectedIndexChanged -= obj;
				}
				_cboSevenProvo = value;
				if (_cboSevenProvo != null)
				{
					_cboSevenProvo.SelectedIndexChanged += obj;
				}
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label70")]
		private System.Windows.Forms.Label _Label70;
		internal virtual System.Windows.Forms.Label Label70
		{
			get { return _Label70; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label70 = value; }
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label82")]
		private System.Windows.Forms.Label _Label82;
		internal virtual System.Windows.Forms.Label Label82
		{
			get { return _Label82; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label82 = value; }
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtParentsSeniorCitizen")]
		private System.Windows.Forms.TextBox _txtParentsSeniorCitizen;
		
		internal virtual System.Windows.Forms.TextBox txtParentsSeniorCitizen
		{
			get { return _txtParentsSeniorCitizen; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtSelfAndFamily_TextChanged;
				if (_txtParentsSeniorCitizen != null) {
					_txtParentsSeniorCitizen.TextChanged -= obj;
				}
				
		_txtParentsSeniorCitizen = value;
				if (_txtParentsSeniorCitizen != null) {
					_txtParentsSeniorCitizen.TextChanged += obj;
				}
				
			}
		}
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtParents")]
		private System.Windows.Forms.TextBox _txtParents;
		
		internal virtual System.Windows.Forms.TextBox txtParents
		{
			get { return _txtParents; }
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtSelfAndFamily_TextChanged;
				if (_txtParents != null) {
					_txtParents.TextChanged -= obj;
				}
				
		_txtParents = value;
				if (_txtParents != null) {
					_txtParents.TextChanged += obj;
				}
				
			}
		}
	}
}
