using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;
using System.Windows.Forms;

namespace ElveTra
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class frmITR4_26 : System.Windows.Forms.Form
	{
		private System.Windows.Forms.TextBox _txtForm10IEAAckNo2;

		internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo2
		{
			get
			{
				return _txtForm10IEAAckNo2;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtForm10IEAAckNo2 = value;
			}
		}

		private System.Windows.Forms.MaskedTextBox _mskForm10IEADate2;

		internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate2
		{
			get
			{
				return _mskForm10IEADate2;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskForm10IEADate2 = value;
			}
		}

		private System.Windows.Forms.Label _Label196;

		internal virtual System.Windows.Forms.Label Label196
		{
			get
			{
				return _Label196;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label196 = value;
			}
		}

		private System.Windows.Forms.ComboBox _cbo2;

		internal virtual System.Windows.Forms.ComboBox cbo2
		{
			get
			{
				return _cbo2;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				var eventHandler = new EventHandler(cbo2_SelectedIndexChanged);
				if (_cbo2 != null)
				{
					_cbo2.SelectedIndexChanged -= eventHandler;
				}
				_cbo2 = value;
				if (_cbo2 != null)
				{
					_cbo2.SelectedIndexChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _Label197;

		internal virtual System.Windows.Forms.Label Label197
		{
			get
			{
				return _Label197;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label197 = value;
			}
		}

		private System.Windows.Forms.Label _Label194;

		internal virtual System.Windows.Forms.Label Label194
		{
			get
			{
				return _Label194;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label194 = value;
			}
		}

		private System.Windows.Forms.ComboBox _cbo1;

		internal virtual System.Windows.Forms.ComboBox cbo1
		{
			get
			{
				return _cbo1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				var eventHandler = new EventHandler(cbo1_SelectedIndexChanged);
				if (_cbo1 != null)
				{
					_cbo1.SelectedIndexChanged -= eventHandler;
				}
				_cbo1 = value;
				if (_cbo1 != null)
				{
					_cbo1.SelectedIndexChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _Label173;

		internal virtual System.Windows.Forms.Label Label173
		{
			get
			{
				return _Label173;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label173 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtForm10IEAAckNo;

		internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo
		{
			get
			{
				return _txtForm10IEAAckNo;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtForm10IEAAckNo = value;
			}
		}

		private System.Windows.Forms.Label _lbl10IEA_A;

		internal virtual System.Windows.Forms.Label lbl10IEA_A
		{
			get
			{
				return _lbl10IEA_A;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_lbl10IEA_A = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboOutNewTax;

		internal virtual System.Windows.Forms.ComboBox cboOutNewTax
		{
			get
			{
				return _cboOutNewTax;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				var eventHandler = new EventHandler(cboOutNewTax_SelectedIndexChanged);
				if (_cboOutNewTax != null)
				{
					_cboOutNewTax.SelectedIndexChanged -= eventHandler;
				}
				_cboOutNewTax = value;
				if (_cboOutNewTax != null)
				{
					_cboOutNewTax.SelectedIndexChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _Label1;

		internal virtual System.Windows.Forms.Label Label1
		{
			get
			{
				return _Label1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label1 = value;
			}
		}

		private System.Windows.Forms.PictureBox _piclocknewregime;

		internal virtual System.Windows.Forms.PictureBox piclocknewregime
		{
			get
			{
				return _piclocknewregime;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				var eventHandler = new EventHandler(piclocknewregime_Click);
				if (_piclocknewregime != null)
				{
					_piclocknewregime.Click -= eventHandler;
				}
				_piclocknewregime = value;
				if (_piclocknewregime != null)
				{
					_piclocknewregime.Click += eventHandler;
				}
			}
		}

		private System.Windows.Forms.ComboBox _cboCountry1;

		internal virtual System.Windows.Forms.ComboBox cboCountry1
		{
			get
			{
				return _cboCountry1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboCountry1 = value;
			}
		}

		private System.Windows.Forms.Label _Label140;

		internal virtual System.Windows.Forms.Label Label140
		{
			get
			{
				return _Label140;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label140 = value;
			}
		}

		private System.Windows.Forms.Label _Label141;

		internal virtual System.Windows.Forms.Label Label141
		{
			get
			{
				return _Label141;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label141 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprHouseProperty;

		internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
		{
			get
			{
				return _sprHouseProperty;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprHouseProperty = value;
			}
		}

		private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
		{
			get
			{
				return _sprHouseProperty_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprHouseProperty_Sheet1 = value;
			}
		}

		private System.Windows.Forms.GroupBox _grbTenant;

		internal virtual System.Windows.Forms.GroupBox grbTenant
		{
			get
			{
				return _grbTenant;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_grbTenant = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprTenantDetails;

		internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
		{
			get
			{
				return _sprTenantDetails;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprTenantDetails = value;
			}
		}

		private FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
		{
			get
			{
				return _sprTenantDetails_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprTenantDetails_Sheet1 = value;
			}
		}

		private System.Windows.Forms.GroupBox _grbCoOwnProperty;

		internal virtual System.Windows.Forms.GroupBox grbCoOwnProperty
		{
			get
			{
				return _grbCoOwnProperty;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_grbCoOwnProperty = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
		{
			get
			{
				return _sprITR2CoOwnerProp;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2CoOwnerProp = value;
			}
		}

		private FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
		{
			get
			{
				return _sprITR2CoOwnerProp_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2CoOwnerProp_Sheet1 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtZipCode1;

		internal virtual System.Windows.Forms.TextBox txtZipCode1
		{
			get
			{
				return _txtZipCode1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtZipCode1 = value;
			}
		}

		private System.Windows.Forms.Label _Label142;

		internal virtual System.Windows.Forms.Label Label142
		{
			get
			{
				return _Label142;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label142 = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboSecAdd;

		internal virtual System.Windows.Forms.ComboBox cboSecAdd
		{
			get
			{
				return _cboSecAdd;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				var eventHandler = new EventHandler(cboSecAdd_SelectedIndexChanged);
				if (_cboSecAdd != null)
				{
					_cboSecAdd.SelectedIndexChanged -= eventHandler;
				}
				_cboSecAdd = value;
				if (_cboSecAdd != null)
				{
					_cboSecAdd.SelectedIndexChanged += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Label _Label163;

		internal virtual System.Windows.Forms.Label Label163
		{
			get
			{
				return _Label163;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label163 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtRepCode;

		internal virtual System.Windows.Forms.TextBox txtRepCode
		{
			get
			{
				return _txtRepCode;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtRepCode = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _spr80cccPensionfund;

		internal virtual FarPoint.Win.Spread.FpSpread spr80cccPensionfund
		{
			get
			{
				return _spr80cccPensionfund;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				var mouseEventHandler = new MouseEventHandler(spr80cccPensionfund_MouseDown);
				var advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80cccPensionfund_Advance);
				var changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80cccPensionfund_Change);
				if (_spr80cccPensionfund != null)
				{
					((Control)_spr80cccPensionfund).MouseDown -= mouseEventHandler;
					_spr80cccPensionfund.Advance -= advanceEventHandler;
					_spr80cccPensionfund.Change -= changeEventHandler;
				}
				_spr80cccPensionfund = value;
				if (_spr80cccPensionfund != null)
				{
					((Control)_spr80cccPensionfund).MouseDown += mouseEventHandler;
					_spr80cccPensionfund.Advance += advanceEventHandler;
					_spr80cccPensionfund.Change += changeEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _spr80cccPensionfund_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView spr80cccPensionfund_Sheet1
		{
			get
			{
				return _spr80cccPensionfund_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_spr80cccPensionfund_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _Label178;

		internal virtual System.Windows.Forms.Label Label178
		{
			get
			{
				return _Label178;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label178 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTot80CCC;

		internal virtual System.Windows.Forms.TextBox txtTot80CCC
		{
			get
			{
				return _txtTot80CCC;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80CCC = value;
			}
		}

		private System.Windows.Forms.Label _Label180;

		internal virtual System.Windows.Forms.Label Label180
		{
			get
			{
				return _Label180;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label180 = value;
			}
		}

		private System.Windows.Forms.Label _Label500;

		internal virtual System.Windows.Forms.Label Label500
		{
			get
			{
				return _Label500;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label500 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprPRANNo;

		internal virtual FarPoint.Win.Spread.FpSpread sprPRANNo
		{
			get
			{
				return _sprPRANNo;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				var mouseEventHandler = new MouseEventHandler(sprPRANNo_MouseDown);
				var advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprPRANNo_Advance);
				if (_sprPRANNo != null)
				{
					((Control)_sprPRANNo).MouseDown -= mouseEventHandler;
					_sprPRANNo.Advance -= advanceEventHandler;
				}
				_sprPRANNo = value;
				if (_sprPRANNo != null)
				{
					((Control)_sprPRANNo).MouseDown += mouseEventHandler;
					_sprPRANNo.Advance += advanceEventHandler;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprPRANNo_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprPRANNo_Sheet1
		{
			get
			{
				return _sprPRANNo_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprPRANNo_Sheet1 = value;
			}
		}
	}
}
