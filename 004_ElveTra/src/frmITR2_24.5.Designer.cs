using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
		#region Windows Form Designer generated code
		//Required by the Windows Form Designer
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTDS16A")]
		private TextBox _txtTDS16A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label196")]
		private Label _Label196;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTDS16A")]
		private FarPoint.Win.Spread.FpSpread _sprTDS16A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTDS16A_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationA")]
		private TextBox _txtELgAmtDonationA;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationD")]
		private TextBox _txtELgAmtDonationD;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationC")]
		private TextBox _txtELgAmtDonationC;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtELgAmtDonationB")]
		private TextBox _txtELgAmtDonationB;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprIncChargebleIT3")]
		private FarPoint.Win.Spread.FpSpread _sprIncChargebleIT3;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprIncChargebleIT3_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprIncChargebleIT3_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtISchEITotal")]
		private TextBox _txtISchEITotal;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtSchdSITotal")]
		private TextBox _txtSchdSITotal;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdFSI")]
		private FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdFSI_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotIncDTANotAppl")]
		private TextBox _txtTotIncDTANotAppl;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotIncDTAAppl")]
		private TextBox _txtTotIncDTAAppl;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchdT")]
		private FarPoint.Win.Spread.FpSpread _sprSchdT;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdTR_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdTR")]
		private FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FAA")]
		private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FAA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAB")]
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAB_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAC")]
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAC_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAD")]
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAD_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAE")]
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAE_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAF")]
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAF_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cboSch5A")]
		private ComboBox _cboSch5A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label220")]
		private Label _Label220;
		internal virtual TextBox txtTDS16A
		{
			get
			{
				return _txtTDS16A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.txtTotalTDS16_TextChanged;
				TextBox txtTDS16AVB = _txtTDS16A;
				if (txtTDS16AVB != null)
				{
					txtTDS16AVB.TextChanged -= eventHandler;
				}

				_txtTDS16A = value;
				txtTDS16AVB = _txtTDS16A;
				if (txtTDS16AVB != null)
				{
					txtTDS16AVB.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label196
		{
			get
			{
				return _Label196;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label196 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
		{
			get
			{
				return _sprTDS16A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = this.sprTDS16A_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = this.sprTDS16A_Change;
				MouseEventHandler mouseEventHandler = this.sprTDS16A_MouseDown;
				EventHandler eventHandler = this.sprTDS16A_Enter;
				EventHandler eventHandler1 = this.sprTDS16A_Leave;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = this.sprTDS16A_EditChange;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler1 = this.sprTDS16A_ComboCloseUp;
				FarPoint.Win.Spread.FpSpread sprTDS16AVB = _sprTDS16A;
				if (sprTDS16AVB != null)
				{
					sprTDS16AVB.Advance -= advanceEventHandler;
					sprTDS16AVB.Change -= changeEventHandler;
					sprTDS16AVB.MouseDown -= mouseEventHandler;
					sprTDS16AVB.Enter -= eventHandler;
					sprTDS16AVB.Leave -= eventHandler1;
					sprTDS16AVB.EditChange -= editorNotifyEventHandler;
					sprTDS16AVB.ComboCloseUp -= editorNotifyEventHandler1;
				}

				_sprTDS16A = value;
				sprTDS16AVB = _sprTDS16A;
				if (sprTDS16AVB != null)
				{
					sprTDS16AVB.Advance += advanceEventHandler;
					sprTDS16AVB.Change += changeEventHandler;
					sprTDS16AVB.MouseDown += mouseEventHandler;
					sprTDS16AVB.Enter += eventHandler;
					sprTDS16AVB.Leave += eventHandler1;
					sprTDS16AVB.EditChange += editorNotifyEventHandler;
					sprTDS16AVB.ComboCloseUp += editorNotifyEventHandler1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
		{
			get
			{
				return _sprTDS16A_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTDS16A_Sheet1 = value;
			}
		}

		internal virtual TextBox txtELgAmtDonationA
		{
			get
			{
				return _txtELgAmtDonationA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.txtELgAmtDonationA_TextChanged;
				TextBox txtELgAmtDonationAVB = _txtELgAmtDonationA;
				if (txtELgAmtDonationAVB != null)
				{
					txtELgAmtDonationAVB.TextChanged -= eventHandler;
				}

				_txtELgAmtDonationA = value;
				txtELgAmtDonationAVB = _txtELgAmtDonationA;
				if (txtELgAmtDonationAVB != null)
				{
					txtELgAmtDonationAVB.TextChanged += eventHandler;
				}
			}
		}

		internal virtual TextBox txtELgAmtDonationD
		{
			get
			{
				return _txtELgAmtDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.txtELgAmtDonationA_TextChanged;
				TextBox txtELgAmtDonationDVB = _txtELgAmtDonationD;
				if (txtELgAmtDonationDVB != null)
				{
					txtELgAmtDonationDVB.TextChanged -= eventHandler;
				}

				_txtELgAmtDonationD = value;
				txtELgAmtDonationDVB = _txtELgAmtDonationD;
				if (txtELgAmtDonationDVB != null)
				{
					txtELgAmtDonationDVB.TextChanged += eventHandler;
				}
			}
		}

		internal virtual TextBox txtELgAmtDonationC
		{
			get
			{
				return _txtELgAmtDonationC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.txtELgAmtDonationA_TextChanged;
				TextBox txtELgAmtDonationCVB = _txtELgAmtDonationC;
				if (txtELgAmtDonationCVB != null)
				{
					txtELgAmtDonationCVB.TextChanged -= eventHandler;
				}

				_txtELgAmtDonationC = value;
				txtELgAmtDonationCVB = _txtELgAmtDonationC;
				if (txtELgAmtDonationCVB != null)
				{
					txtELgAmtDonationCVB.TextChanged += eventHandler;
				}
			}
		}

		internal virtual TextBox txtELgAmtDonationB
		{
			get
			{
				return _txtELgAmtDonationB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.txtELgAmtDonationA_TextChanged;
				TextBox txtELgAmtDonationBVB = _txtELgAmtDonationB;
				if (txtELgAmtDonationBVB != null)
				{
					txtELgAmtDonationBVB.TextChanged -= eventHandler;
				}

				_txtELgAmtDonationB = value;
				txtELgAmtDonationBVB = _txtELgAmtDonationB;
				if (txtELgAmtDonationBVB != null)
				{
					txtELgAmtDonationBVB.TextChanged += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
		{
			get
			{
				return _sprIncChargebleIT3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = this.sprIncChargebleIT3_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = this.sprIncChargebleIT3_ComboCloseUp;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = this.sprIncChargebleIT3_Change;
				MouseEventHandler mouseEventHandler = this.sprIncChargebleIT3_MouseDown;
				FarPoint.Win.Spread.FpSpread sprIncChargebleIT3VB = _sprIncChargebleIT3;
				if (sprIncChargebleIT3VB != null)
				{
					sprIncChargebleIT3VB.Advance -= advanceEventHandler;
					sprIncChargebleIT3VB.ComboCloseUp -= editorNotifyEventHandler;
					sprIncChargebleIT3VB.Change -= changeEventHandler;
					sprIncChargebleIT3VB.MouseDown -= mouseEventHandler;
				}

				_sprIncChargebleIT3 = value;
				sprIncChargebleIT3VB = _sprIncChargebleIT3;
				if (sprIncChargebleIT3VB != null)
				{
					sprIncChargebleIT3VB.Advance += advanceEventHandler;
					sprIncChargebleIT3VB.ComboCloseUp += editorNotifyEventHandler;
					sprIncChargebleIT3VB.Change += changeEventHandler;
					sprIncChargebleIT3VB.MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
		{
			get
			{
				return _sprIncChargebleIT3_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprIncChargebleIT3_Sheet1 = value;
			}
		}

		internal virtual TextBox txtISchEITotal
		{
			get
			{
				return _txtISchEITotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtISchEITotal = value;
			}
		}

		internal virtual TextBox txtSchdSITotal
		{
			get
			{
				return _txtSchdSITotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.txtSITAXTotal_TextChanged;
				TextBox txtSchdSITotalVB = _txtSchdSITotal;
				if (txtSchdSITotalVB != null)
				{
					txtSchdSITotalVB.TextChanged -= eventHandler;
				}

				_txtSchdSITotal = value;
				txtSchdSITotalVB = _txtSchdSITotal;
				if (txtSchdSITotalVB != null)
				{
					txtSchdSITotalVB.TextChanged += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
		{
			get
			{
				return _sprITR2SchdFSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = this.sprITR2SchdFSI_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = this.sprITR2SchdFSI_ComboCloseUp;
				MouseEventHandler mouseEventHandler = this.sprITR2SchdFSI_MouseMove;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler1 = this.sprITR2SchdFSI_EditChange;
				FarPoint.Win.Spread.FpSpread sprITR2SchdFSIVB = _sprITR2SchdFSI;
				if (sprITR2SchdFSIVB != null)
				{
					sprITR2SchdFSIVB.Change -= changeEventHandler;
					sprITR2SchdFSIVB.ComboCloseUp -= editorNotifyEventHandler;
					sprITR2SchdFSIVB.MouseMove -= mouseEventHandler;
					sprITR2SchdFSIVB.EditChange -= editorNotifyEventHandler1;
				}

				_sprITR2SchdFSI = value;
				sprITR2SchdFSIVB = _sprITR2SchdFSI;
				if (sprITR2SchdFSIVB != null)
				{
					sprITR2SchdFSIVB.Change += changeEventHandler;
					sprITR2SchdFSIVB.ComboCloseUp += editorNotifyEventHandler;
					sprITR2SchdFSIVB.MouseMove += mouseEventHandler;
					sprITR2SchdFSIVB.EditChange += editorNotifyEventHandler1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
		{
			get
			{
				return _sprITR2SchdFSI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchdFSI_Sheet1 = value;
			}
		}

		internal virtual TextBox txtTotIncDTANotAppl
		{
			get
			{
				return _txtTotIncDTANotAppl;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.txtTotIncDTANotAppl_TextChanged;
				TextBox txtTotIncDTANotApplVB = _txtTotIncDTANotAppl;
				if (txtTotIncDTANotApplVB != null)
				{
					txtTotIncDTANotApplVB.TextChanged -= eventHandler;
				}

				_txtTotIncDTANotAppl = value;
				txtTotIncDTANotApplVB = _txtTotIncDTANotAppl;
				if (txtTotIncDTANotApplVB != null)
				{
					txtTotIncDTANotApplVB.TextChanged += eventHandler;
				}
			}
		}

		internal virtual TextBox txtTotIncDTAAppl
		{
			get
			{
				return _txtTotIncDTAAppl;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.txtTotIncDTAAppl_TextChanged;
				TextBox txtTotIncDTAApplVB = _txtTotIncDTAAppl;
				if (txtTotIncDTAApplVB != null)
				{
					txtTotIncDTAApplVB.TextChanged -= eventHandler;
				}

				_txtTotIncDTAAppl = value;
				txtTotIncDTAApplVB = _txtTotIncDTAAppl;
				if (txtTotIncDTAApplVB != null)
				{
					txtTotIncDTAApplVB.TextChanged += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSchdT
		{
			get
			{
				return _sprSchdT;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchdT = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
		{
			get
			{
				return _sprITR2SchdTR_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchdTR_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
		{
			get
			{
				return _sprITR2SchdTR;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = this.sprITR2SchdTR_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = this.sprITR2SchdTR_ComboCloseUp;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = this.sprITR2SchdTR_Advance;
				MouseEventHandler mouseEventHandler = this.sprITR2SchdTR_MouseDown;
				FarPoint.Win.Spread.FpSpread sprITR2SchdTRVB = _sprITR2SchdTR;
				if (sprITR2SchdTRVB != null)
				{
					sprITR2SchdTRVB.Change -= changeEventHandler;
					sprITR2SchdTRVB.ComboCloseUp -= editorNotifyEventHandler;
					sprITR2SchdTRVB.Advance -= advanceEventHandler;
					sprITR2SchdTRVB.MouseDown -= mouseEventHandler;
				}

				_sprITR2SchdTR = value;
				sprITR2SchdTRVB = _sprITR2SchdTR;
				if (sprITR2SchdTRVB != null)
				{
					sprITR2SchdTRVB.Change += changeEventHandler;
					sprITR2SchdTRVB.ComboCloseUp += editorNotifyEventHandler;
					sprITR2SchdTRVB.Advance += advanceEventHandler;
					sprITR2SchdTRVB.MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
		{
			get
			{
				return _sprSchITR2FAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = this.sprSchITR2FAA_ComboCloseUp;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = this.sprSchITR2FAA_Advance;
				EventHandler eventHandler = this.sprSchITR2FAA_Leave;
				EventHandler eventHandler1 = this.sprSchITR2FAA_Enter;
				MouseEventHandler mouseEventHandler = this.sprSchITR2FAA_MouseDown;
				FarPoint.Win.Spread.FpSpread sprSchITR2FAAVB = _sprSchITR2FAA;
				if (sprSchITR2FAAVB != null)
				{
					sprSchITR2FAAVB.ComboCloseUp -= editorNotifyEventHandler;
					sprSchITR2FAAVB.Advance -= advanceEventHandler;
					sprSchITR2FAAVB.Leave -= eventHandler;
					sprSchITR2FAAVB.Enter -= eventHandler1;
					sprSchITR2FAAVB.MouseDown -= mouseEventHandler;
				}

				_sprSchITR2FAA = value;
				sprSchITR2FAAVB = _sprSchITR2FAA;
				if (sprSchITR2FAAVB != null)
				{
					sprSchITR2FAAVB.ComboCloseUp += editorNotifyEventHandler;
					sprSchITR2FAAVB.Advance += advanceEventHandler;
					sprSchITR2FAAVB.Leave += eventHandler;
					sprSchITR2FAAVB.Enter += eventHandler1;
					sprSchITR2FAAVB.MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
		{
			get
			{
				return _sprSchITR2FAA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FAA_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
		{
			get
			{
				return _sprITR2SchFAB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = this.sprITR2SchFAB_ComboCloseUp;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = this.sprITR2SchFAB_Advance;
				EventHandler eventHandler = this.sprITR2SchFAB_Enter;
				EventHandler eventHandler1 = this.sprITR2SchFAB_Leave;
				MouseEventHandler mouseEventHandler = this.sprITR2SchFAB_MouseDown;
				FarPoint.Win.Spread.FpSpread sprITR2SchFABVB = _sprITR2SchFAB;
				if (sprITR2SchFABVB != null)
				{
					sprITR2SchFABVB.ComboCloseUp -= editorNotifyEventHandler;
					sprITR2SchFABVB.Advance -= advanceEventHandler;
					sprITR2SchFABVB.Enter -= eventHandler;
					sprITR2SchFABVB.Leave -= eventHandler1;
					sprITR2SchFABVB.MouseDown -= mouseEventHandler;
				}

				_sprITR2SchFAB = value;
				sprITR2SchFABVB = _sprITR2SchFAB;
				if (sprITR2SchFABVB != null)
				{
					sprITR2SchFABVB.ComboCloseUp += editorNotifyEventHandler;
					sprITR2SchFABVB.Advance += advanceEventHandler;
					sprITR2SchFABVB.Enter += eventHandler;
					sprITR2SchFABVB.Leave += eventHandler1;
					sprITR2SchFABVB.MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
		{
			get
			{
				return _sprITR2SchFAB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAB_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
		{
			get
			{
				return _sprITR2SchFAC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = this.sprITR2SchFAC_ComboCloseUp;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = this.sprITR2SchFAC_Advance;
				EventHandler eventHandler = this.sprITR2SchFAC_Enter;
				EventHandler eventHandler1 = this.sprITR2SchFAC_Leave;
				MouseEventHandler mouseEventHandler = this.sprITR2SchFAC_MouseDown;
				FarPoint.Win.Spread.FpSpread sprITR2SchFACVB = _sprITR2SchFAC;
				if (sprITR2SchFACVB != null)
				{
					sprITR2SchFACVB.ComboCloseUp -= editorNotifyEventHandler;
					sprITR2SchFACVB.Advance -= advanceEventHandler;
					sprITR2SchFACVB.Enter -= eventHandler;
					sprITR2SchFACVB.Leave -= eventHandler1;
					sprITR2SchFACVB.MouseDown -= mouseEventHandler;
				}

				_sprITR2SchFAC = value;
				sprITR2SchFACVB = _sprITR2SchFAC;
				if (sprITR2SchFACVB != null)
				{
					sprITR2SchFACVB.ComboCloseUp += editorNotifyEventHandler;
					sprITR2SchFACVB.Advance += advanceEventHandler;
					sprITR2SchFACVB.Enter += eventHandler;
					sprITR2SchFACVB.Leave += eventHandler1;
					sprITR2SchFACVB.MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
		{
			get
			{
				return _sprITR2SchFAC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAC_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
		{
			get
			{
				return _sprITR2SchFAD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = this.sprITR2SchFAD_ComboCloseUp;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = this.sprITR2SchFAD_Advance;
				EventHandler eventHandler = this.sprITR2SchFAD_Enter;
				EventHandler eventHandler1 = this.sprITR2SchFAD_Leave;
				MouseEventHandler mouseEventHandler = this.sprITR2SchFAD_MouseDown;
				FarPoint.Win.Spread.FpSpread sprITR2SchFADVB = _sprITR2SchFAD;
				if (sprITR2SchFADVB != null)
				{
					sprITR2SchFADVB.ComboCloseUp -= editorNotifyEventHandler;
					sprITR2SchFADVB.Advance -= advanceEventHandler;
					sprITR2SchFADVB.Enter -= eventHandler;
					sprITR2SchFADVB.Leave -= eventHandler1;
					sprITR2SchFADVB.MouseDown -= mouseEventHandler;
				}

				_sprITR2SchFAD = value;
				sprITR2SchFADVB = _sprITR2SchFAD;
				if (sprITR2SchFADVB != null)
				{
					sprITR2SchFADVB.ComboCloseUp += editorNotifyEventHandler;
					sprITR2SchFADVB.Advance += advanceEventHandler;
					sprITR2SchFADVB.Enter += eventHandler;
					sprITR2SchFADVB.Leave += eventHandler1;
					sprITR2SchFADVB.MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
		{
			get
			{
				return _sprITR2SchFAD_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAD_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
		{
			get
			{
				return _sprITR2SchFAE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = this.sprITR2SchFAE_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = this.sprITR2SchFAE_ComboCloseUp;
				EventHandler eventHandler = this.sprITR2SchFAE_Enter;
				EventHandler eventHandler1 = this.sprITR2SchFAE_Leave;
				MouseEventHandler mouseEventHandler = this.sprITR2SchFAE_MouseDown;
				FarPoint.Win.Spread.FpSpread sprITR2SchFAEVB = _sprITR2SchFAE;
				if (sprITR2SchFAEVB != null)
				{
					sprITR2SchFAEVB.Advance -= advanceEventHandler;
					sprITR2SchFAEVB.ComboCloseUp -= editorNotifyEventHandler;
					sprITR2SchFAEVB.Enter -= eventHandler;
					sprITR2SchFAEVB.Leave -= eventHandler1;
					sprITR2SchFAEVB.MouseDown -= mouseEventHandler;
				}

				_sprITR2SchFAE = value;
				sprITR2SchFAEVB = _sprITR2SchFAE;
				if (sprITR2SchFAEVB != null)
				{
					sprITR2SchFAEVB.Advance += advanceEventHandler;
					sprITR2SchFAEVB.ComboCloseUp += editorNotifyEventHandler;
					sprITR2SchFAEVB.Enter += eventHandler;
					sprITR2SchFAEVB.Leave += eventHandler1;
					sprITR2SchFAEVB.MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
		{
			get
			{
				return _sprITR2SchFAE_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAE_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
		{
			get
			{
				return _sprITR2SchFAF;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = this.sprITR2SchFAF_ComboCloseUp;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = this.sprITR2SchFAF_Advance;
				EventHandler eventHandler = this.sprITR2SchFAF_Enter;
				EventHandler eventHandler1 = this.sprITR2SchFAF_Leave;
				MouseEventHandler mouseEventHandler = this.sprITR2SchFAF_MouseDown;
				FarPoint.Win.Spread.FpSpread sprITR2SchFAFVB = _sprITR2SchFAF;
				if (sprITR2SchFAFVB != null)
				{
					sprITR2SchFAFVB.ComboCloseUp -= editorNotifyEventHandler;
					sprITR2SchFAFVB.Advance -= advanceEventHandler;
					sprITR2SchFAFVB.Enter -= eventHandler;
					sprITR2SchFAFVB.Leave -= eventHandler1;
					sprITR2SchFAFVB.MouseDown -= mouseEventHandler;
				}

				_sprITR2SchFAF = value;
				sprITR2SchFAFVB = _sprITR2SchFAF;
				if (sprITR2SchFAFVB != null)
				{
					sprITR2SchFAFVB.ComboCloseUp += editorNotifyEventHandler;
					sprITR2SchFAFVB.Advance += advanceEventHandler;
					sprITR2SchFAFVB.Enter += eventHandler;
					sprITR2SchFAFVB.Leave += eventHandler1;
					sprITR2SchFAFVB.MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
		{
			get
			{
				return _sprITR2SchFAF_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAF_Sheet1 = value;
			}
		}

		internal virtual ComboBox cboSch5A
		{
			get
			{
				return _cboSch5A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = this.cboYesNo_SelectedIndexChanged;
				ComboBox cboSch5AVB = _cboSch5A;
				if (cboSch5AVB != null)
				{
					cboSch5AVB.SelectedIndexChanged -= eventHandler;
				}

				_cboSch5A = value;
				cboSch5AVB = _cboSch5A;
				if (cboSch5AVB != null)
				{
					cboSch5AVB.SelectedIndexChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label220
		{
			get
			{
				return _Label220;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label220 = value;
			}
		}
		#endregion
	}
}
