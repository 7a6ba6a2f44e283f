using System;
using System.Windows.Forms;
using ElveTra;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
namespace ElveTra
{
	public partial class frmITR2U_25 : Form
	{
		[AccessedThroughProperty("txt80DDAmt")]
		private TextBox _txt80DDAmt;

		internal virtual TextBox txt80DDAmt
		{
			get
			{
				return _txt80DDAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				if (_txt80DDAmt != null)
				{
					_txt80DDAmt.TextChanged -= obj;
				}

				_txt80DDAmt = value;
				if (_txt80DDAmt != null)
				{
					_txt80DDAmt.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("cbo80DDType")]
		private ComboBox _cbo80DDType;

		internal virtual ComboBox cbo80DDType
		{
			get
			{
				return _cbo80DDType;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cbo80DDType = value;
			}
		}

		[AccessedThroughProperty("Label337")]
		private Label _Label337;

		internal virtual Label Label337
		{
			get
			{
				return _Label337;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label337 = value;
			}
		}

		[AccessedThroughProperty("txt80EAllowable")]
		private TextBox _txt80EAllowable;

		internal virtual TextBox txt80EAllowable
		{
			get
			{
				return _txt80EAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				if (_txt80EAllowable != null)
				{
					_txt80EAllowable.TextChanged -= obj;
				}

				_txt80EAllowable = value;
				if (_txt80EAllowable != null)
				{
					_txt80EAllowable.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txt80EAmt")]
		private TextBox _txt80EAmt;

		internal virtual TextBox txt80EAmt
		{
			get
			{
				return _txt80EAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				if (_txt80EAmt != null)
				{
					_txt80EAmt.TextChanged -= obj;
				}

				_txt80EAmt = value;
				if (_txt80EAmt != null)
				{
					_txt80EAmt.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("Label339")]
		private Label _Label339;

		internal virtual Label Label339
		{
			get
			{
				return _Label339;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label339 = value;
			}
		}

		[AccessedThroughProperty("txt80DDBAllowable")]
		private TextBox _txt80DDBAllowable;

		internal virtual TextBox txt80DDBAllowable
		{
			get
			{
				return _txt80DDBAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				if (_txt80DDBAllowable != null)
				{
					_txt80DDBAllowable.TextChanged -= obj;
				}

				_txt80DDBAllowable = value;
				if (_txt80DDBAllowable != null)
				{
					_txt80DDBAllowable.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txt80DDBAmt")]
		private TextBox _txt80DDBAmt;

		internal virtual TextBox txt80DDBAmt
		{
			get
			{
				return _txt80DDBAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				if (_txt80DDBAmt != null)
				{
					_txt80DDBAmt.TextChanged -= obj;
				}

				_txt80DDBAmt = value;
				if (_txt80DDBAmt != null)
				{
					_txt80DDBAmt.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("cbo80DDBType")]
		private ComboBox _cbo80DDBType;

		internal virtual ComboBox cbo80DDBType
		{
			get
			{
				return _cbo80DDBType;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cbo80DDBType = value;
			}
		}

		[AccessedThroughProperty("Label338")]
		private Label _Label338;

		internal virtual Label Label338
		{
			get
			{
				return _Label338;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label338 = value;
			}
		}

		[AccessedThroughProperty("txt80EEAllowable")]
		private TextBox _txt80EEAllowable;

		internal virtual TextBox txt80EEAllowable
		{
			get
			{
				return _txt80EEAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				if (_txt80EEAllowable != null)
				{
					_txt80EEAllowable.TextChanged -= obj;
				}

				_txt80EEAllowable = value;
				if (_txt80EEAllowable != null)
				{
					_txt80EEAllowable.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txt80EEAmt")]
		private TextBox _txt80EEAmt;

		internal virtual TextBox txt80EEAmt
		{
			get
			{
				return _txt80EEAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				if (_txt80EEAmt != null)
				{
					_txt80EEAmt.TextChanged -= obj;
				}

				_txt80EEAmt = value;
				if (_txt80EEAmt != null)
				{
					_txt80EEAmt.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("Label340")]
		private Label _Label340;

		internal virtual Label Label340
		{
			get
			{
				return _Label340;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label340 = value;
			}
		}

		[AccessedThroughProperty("txt80GGAllowable")]
		private TextBox _txt80GGAllowable;

		internal virtual TextBox txt80GGAllowable
		{
			get
			{
				return _txt80GGAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				if (_txt80GGAllowable != null)
				{
					_txt80GGAllowable.TextChanged -= obj;
				}

				_txt80GGAllowable = value;
				if (_txt80GGAllowable != null)
				{
					_txt80GGAllowable.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txt80GGAmt")]
		private TextBox _txt80GGAmt;

		internal virtual TextBox txt80GGAmt
		{
			get
			{
				return _txt80GGAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				if (_txt80GGAmt != null)
				{
					_txt80GGAmt.TextChanged -= obj;
				}

				_txt80GGAmt = value;
				if (_txt80GGAmt != null)
				{
					_txt80GGAmt.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("Label342")]
		private Label _Label342;

		internal virtual Label Label342
		{
			get
			{
				return _Label342;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label342 = value;
			}
		}

		[AccessedThroughProperty("txt80GAllowable")]
		private TextBox _txt80GAllowable;

		internal virtual TextBox txt80GAllowable
		{
			get
			{
				return _txt80GAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				if (_txt80GAllowable != null)
				{
					_txt80GAllowable.TextChanged -= obj;
				}

				_txt80GAllowable = value;
				if (_txt80GAllowable != null)
				{
					_txt80GAllowable.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txt80GAmt")]
		private TextBox _txt80GAmt;

		internal virtual TextBox txt80GAmt
		{
			get
			{
				return _txt80GAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				if (_txt80GAmt != null)
				{
					_txt80GAmt.TextChanged -= obj;
				}

				_txt80GAmt = value;
				if (_txt80GAmt != null)
				{
					_txt80GAmt.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("Label341")]
		private Label _Label341;

		internal virtual Label Label341
		{
			get
			{
				return _Label341;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label341 = value;
			}
		}

		[AccessedThroughProperty("txt80GGCAllowable")]
		private TextBox _txt80GGCAllowable;

		internal virtual TextBox txt80GGCAllowable
		{
			get
			{
				return _txt80GGCAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				if (_txt80GGCAllowable != null)
				{
					_txt80GGCAllowable.TextChanged -= obj;
				}

				_txt80GGCAllowable = value;
				if (_txt80GGCAllowable != null)
				{
					_txt80GGCAllowable.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txt80GGCAmt")]
		private TextBox _txt80GGCAmt;

		internal virtual TextBox txt80GGCAmt
		{
			get
			{
				return _txt80GGCAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				if (_txt80GGCAmt != null)
				{
					_txt80GGCAmt.TextChanged -= obj;
				}

				_txt80GGCAmt = value;
				if (_txt80GGCAmt != null)
				{
					_txt80GGCAmt.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("Label344")]
		private Label _Label344;

		internal virtual Label Label344
		{
			get
			{
				return _Label344;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label344 = value;
			}
		}

		[AccessedThroughProperty("txt80GGAAllowable")]
		private TextBox _txt80GGAAllowable;

		internal virtual TextBox txt80GGAAllowable
		{
			get
			{
				return _txt80GGAAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				if (_txt80GGAAllowable != null)
				{
					_txt80GGAAllowable.TextChanged -= obj;
				}

				_txt80GGAAllowable = value;
				if (_txt80GGAAllowable != null)
				{
					_txt80GGAAllowable.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txt80GGAAmt")]
		private TextBox _txt80GGAAmt;

		internal virtual TextBox txt80GGAAmt
		{
			get
			{
				return _txt80GGAAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				if (_txt80GGAAmt != null)
				{
					_txt80GGAAmt.TextChanged -= obj;
				}

				_txt80GGAAmt = value;
				if (_txt80GGAAmt != null)
				{
					_txt80GGAAmt.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("Label343")]
		private Label _Label343;

		internal virtual Label Label343
		{
			get
			{
				return _Label343;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label343 = value;
			}
		}

		[AccessedThroughProperty("Label347")]
		private Label _Label347;

		internal virtual Label Label347
		{
			get
			{
				return _Label347;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label347 = value;
			}
		}

		[AccessedThroughProperty("txt80QQBAllowable")]
		private TextBox _txt80QQBAllowable;

		internal virtual TextBox txt80QQBAllowable
		{
			get
			{
				return _txt80QQBAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				if (_txt80QQBAllowable != null)
				{
					_txt80QQBAllowable.TextChanged -= obj;
				}

				_txt80QQBAllowable = value;
				if (_txt80QQBAllowable != null)
				{
					_txt80QQBAllowable.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txt80QQBAmt")]
		private TextBox _txt80QQBAmt;

		internal virtual TextBox txt80QQBAmt
		{
			get
			{
				return _txt80QQBAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				if (_txt80QQBAmt != null)
				{
					_txt80QQBAmt.TextChanged -= obj;
				}

				_txt80QQBAmt = value;
				if (_txt80QQBAmt != null)
				{
					_txt80QQBAmt.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("Label346")]
		private Label _Label346;

		internal virtual Label Label346
		{
			get
			{
				return _Label346;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label346 = value;
			}
		}

		[AccessedThroughProperty("Label345")]
		private Label _Label345;

		internal virtual Label Label345
		{
			get
			{
				return _Label345;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label345 = value;
			}
		}

		[AccessedThroughProperty("txt80RRBAllowable")]
		private TextBox _txt80RRBAllowable;

		internal virtual TextBox txt80RRBAllowable
		{
			get
			{
				return _txt80RRBAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				if (_txt80RRBAllowable != null)
				{
					_txt80RRBAllowable.TextChanged -= obj;
				}

				_txt80RRBAllowable = value;
				if (_txt80RRBAllowable != null)
				{
					_txt80RRBAllowable.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txt80RRBAmt")]
		private TextBox _txt80RRBAmt;

		internal virtual TextBox txt80RRBAmt
		{
			get
			{
				return _txt80RRBAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				if (_txt80RRBAmt != null)
				{
					_txt80RRBAmt.TextChanged -= obj;
				}

				_txt80RRBAmt = value;
				if (_txt80RRBAmt != null)
				{
					_txt80RRBAmt.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txt80UAllowable")]
		private TextBox _txt80UAllowable;

		internal virtual TextBox txt80UAllowable
		{
			get
			{
				return _txt80UAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				if (_txt80UAllowable != null)
				{
					_txt80UAllowable.TextChanged -= obj;
				}

				_txt80UAllowable = value;
				if (_txt80UAllowable != null)
				{
					_txt80UAllowable.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txt80UAmt")]
		private TextBox _txt80UAmt;

		internal virtual TextBox txt80UAmt
		{
			get
			{
				return _txt80UAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				if (_txt80UAmt != null)
				{
					_txt80UAmt.TextChanged -= obj;
				}

				_txt80UAmt = value;
				if (_txt80UAmt != null)
				{
					_txt80UAmt.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("cbo80UType")]
		private ComboBox _cbo80UType;

		internal virtual ComboBox cbo80UType
		{
			get
			{
				return _cbo80UType;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cbo80UType = value;
			}
		}

		[AccessedThroughProperty("Label349")]
		private Label _Label349;

		internal virtual Label Label349
		{
			get
			{
				return _Label349;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label349 = value;
			}
		}

		[AccessedThroughProperty("txt80TTAAllowable")]
		private TextBox _txt80TTAAllowable;

		internal virtual TextBox txt80TTAAllowable
		{
			get
			{
				return _txt80TTAAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAllowable_TextChanged;
				if (_txt80TTAAllowable != null)
				{
					_txt80TTAAllowable.TextChanged -= obj;
				}

				_txt80TTAAllowable = value;
				if (_txt80TTAAllowable != null)
				{
					_txt80TTAAllowable.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txt80TTAAmt")]
		private TextBox _txt80TTAAmt;

		internal virtual TextBox txt80TTAAmt
		{
			get
			{
				return _txt80TTAAmt;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txt80CAmt_TextChanged;
				if (_txt80TTAAmt != null)
				{
					_txt80TTAAmt.TextChanged -= obj;
				}

				_txt80TTAAmt = value;
				if (_txt80TTAAmt != null)
				{
					_txt80TTAAmt.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("Label348")]
		private Label _Label348;

		internal virtual Label Label348
		{
			get
			{
				return _Label348;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label348 = value;
			}
		}

		[AccessedThroughProperty("Label180")]
		private Label _Label180;

		internal virtual Label Label180
		{
			get
			{
				return _Label180;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label180 = value;
			}
		}

		[AccessedThroughProperty("sprOtherExemptDetails")]
		private FpSpread _sprOtherExemptDetails;

		internal virtual FpSpread sprOtherExemptDetails
		{
			get
			{
				return _sprOtherExemptDetails;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler obj = sprOtherExemptDetails_Advance;
				ChangeEventHandler obj2 = sprOtherExemptDetails_Change;
				MouseEventHandler obj3 = sprOtherExemptDetails_MouseDown;
				FpSpread fpSpread = _sprOtherExemptDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance -= obj;
					fpSpread.Change -= obj2;
					((Control)fpSpread).MouseDown -= obj3;
				}

				_sprOtherExemptDetails = value;
				fpSpread = _sprOtherExemptDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance += obj;
					fpSpread.Change += obj2;
					((Control)fpSpread).MouseDown += obj3;
				}
			}
		}

		[AccessedThroughProperty("sprOtherExemptDetails_Sheet1")]
		private SheetView _sprOtherExemptDetails_Sheet1;

		internal virtual SheetView sprOtherExemptDetails_Sheet1
		{
			get
			{
				return _sprOtherExemptDetails_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOtherExemptDetails_Sheet1 = value;
			}
		}

		[AccessedThroughProperty("cboCapacity")]
		private ComboBox _cboCapacity;

		internal virtual ComboBox cboCapacity
		{
			get
			{
				return _cboCapacity;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboCapacity = value;
			}
		}

		[AccessedThroughProperty("Label350")]
		private Label _Label350;

		internal virtual Label Label350
		{
			get
			{
				return _Label350;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label350 = value;
			}
		}

		[AccessedThroughProperty("Label297")]
		private Label _Label297;

		internal virtual Label Label297
		{
			get
			{
				return _Label297;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label297 = value;
			}
		}

		[AccessedThroughProperty("Label177")]
		private Label _Label177;

		internal virtual Label Label177
		{
			get
			{
				return _Label177;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label177 = value;
			}
		}

		[AccessedThroughProperty("Label138")]
		private Label _Label138;

		internal virtual Label Label138
		{
			get
			{
				return _Label138;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label138 = value;
			}
		}

		[AccessedThroughProperty("txtOSotherinterest")]
		private TextBox _txtOSotherinterest;

		internal virtual TextBox txtOSotherinterest
		{
			get
			{
				return _txtOSotherinterest;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtOSbnksaving_TextChanged;
				if (_txtOSotherinterest != null)
				{
					_txtOSotherinterest.TextChanged -= obj;
				}

				_txtOSotherinterest = value;
				if (_txtOSotherinterest != null)
				{
					_txtOSotherinterest.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txtOSTaxRefund")]
		private TextBox _txtOSTaxRefund;

		internal virtual TextBox txtOSTaxRefund
		{
			get
			{
				return _txtOSTaxRefund;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtOSbnksaving_TextChanged;
				if (_txtOSTaxRefund != null)
				{
					_txtOSTaxRefund.TextChanged -= obj;
				}

				_txtOSTaxRefund = value;
				if (_txtOSTaxRefund != null)
				{
					_txtOSTaxRefund.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txtOSTermDeposit")]
		private TextBox _txtOSTermDeposit;

		internal virtual TextBox txtOSTermDeposit
		{
			get
			{
				return _txtOSTermDeposit;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtOSbnksaving_TextChanged;
				if (_txtOSTermDeposit != null)
				{
					_txtOSTermDeposit.TextChanged -= obj;
				}

				_txtOSTermDeposit = value;
				if (_txtOSTermDeposit != null)
				{
					_txtOSTermDeposit.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txtOSbnksaving")]
		private TextBox _txtOSbnksaving;

		internal virtual TextBox txtOSbnksaving
		{
			get
			{
				return _txtOSbnksaving;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtOSbnksaving_TextChanged;
				if (_txtOSbnksaving != null)
				{
					_txtOSbnksaving.TextChanged -= obj;
				}

				_txtOSbnksaving = value;
				if (_txtOSbnksaving != null)
				{
					_txtOSbnksaving.TextChanged += obj;
				}
			}
		}

		[AccessedThroughProperty("txtSIincTot")]
		private TextBox _txtSIincTot;

		internal virtual TextBox txtSIincTot
		{
			get
			{
				return _txtSIincTot;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtSITAXTotal_TextChanged;
				if (_txtSIincTot != null)
				{
					_txtSIincTot.TextChanged -= obj;
				}

				_txtSIincTot = value;
				if (_txtSIincTot != null)
				{
					_txtSIincTot.TextChanged += obj;
				}
			}
		}
	}
}
