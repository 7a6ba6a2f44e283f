using System.Windows.Forms;
using System.Data.OleDb;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Xml.Serialization;
using MySql.Data.MySqlClient;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

using System.Net.NetworkInformation;

using FarPoint.CalcEngine;
using Newtonsoft.Json;
using FarPoint.Win;

using Point = System.Drawing.Point;
using Syncfusion.DocIO.DLS;
using System.Net.Mail;
using System.Windows.Forms.VisualStyles;
using FarPoint.Win.Spread.Model;

namespace ElveTra
{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label341
		{
			get { return _Label341; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label341 = value; }
		}

		internal virtual System.Windows.Forms.Label Label342
		{
			get { return _Label342; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label342 = value; }
		}

		internal virtual System.Windows.Forms.Label Label343
		{
			get { return _Label343; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label343 = value; }
		}

		internal virtual System.Windows.Forms.Label Label344
		{
			get { return _Label344; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label344 = value; }
		}

		internal virtual System.Windows.Forms.Label Label345
		{
			get { return _Label345; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label345 = value; }
		}

		internal virtual System.Windows.Forms.Label Label346
		{
			get { return _Label346; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label346 = value; }
		}

		internal virtual System.Windows.Forms.Label Label347
		{
			get { return _Label347; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label347 = value; }
		}

		internal virtual System.Windows.Forms.ComboBox ComboBox1
		{
			get { return _ComboBox1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ComboBox1 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread FpSpread5
		{
			get { return _FpSpread5; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _FpSpread5 = value; }
		}

		internal virtual FarPoint.Win.Spread.SheetView SheetView6
		{
			get { return _SheetView6; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _SheetView6 = value; }
		}

		internal virtual System.Windows.Forms.Label Label348
		{
			get { return _Label348; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label348 = value; }
		}

		internal virtual System.Windows.Forms.TextBox TextBox43
		{
			get { return _TextBox43; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TextBox43 = value; }
		}

		internal virtual System.Windows.Forms.TextBox TextBox44
		{
			get { return _TextBox44; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TextBox44 = value; }
		}

		internal virtual System.Windows.Forms.Label Label351
		{
			get { return _Label351; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label351 = value; }
		}

		internal virtual System.Windows.Forms.Label Label352
		{
			get { return _Label352; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label352 = value; }
		}

		internal virtual System.Windows.Forms.Label Label353
		{
			get { return _Label353; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label353 = value; }
		}

		internal virtual System.Windows.Forms.TextBox TextBox45
		{
			get { return _TextBox45; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TextBox45 = value; }
		}

		internal virtual System.Windows.Forms.TextBox TextBox46
		{
			get { return _TextBox46; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TextBox46 = value; }
		}

		internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia
		{
			get { return _cboYNOutsideIndia; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cboYNOutsideIndia = value; }
		}

		internal virtual System.Windows.Forms.ComboBox ComboBox2
		{
			get { return _ComboBox2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ComboBox2 = value; }
		}

		internal virtual System.Windows.Forms.Label Label356
		{
			get { return _Label356; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label356 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
		{
			get { return _sprHouseProperty; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_sprHouseProperty != null)
				{
					_sprHouseProperty.Advance -= sprHouseProperty_Advance;
					_sprHouseProperty.Change -= sprHouseProperty_Change;
					((System.Windows.Forms.Control)_sprHouseProperty).MouseDown -= sprHouseProperty_MouseDown;
				}
				_sprHouseProperty = value;
				if (_sprHouseProperty != null)
				{
					_sprHouseProperty.Advance += sprHouseProperty_Advance;
					_sprHouseProperty.Change += sprHouseProperty_Change;
					((System.Windows.Forms.Control)_sprHouseProperty).MouseDown += sprHouseProperty_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
		{
			get { return _sprHouseProperty_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprHouseProperty_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.GroupBox grbTenant
		{
			get { return _grbTenant; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _grbTenant = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
		{
			get { return _sprTenantDetails; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_sprTenantDetails != null)
				{
					_sprTenantDetails.Advance -= sprTenantDetails_Advance;
					((System.Windows.Forms.Control)_sprTenantDetails).MouseDown -= sprTenantDetails_MouseDown;
				}
				_sprTenantDetails = value;
				if (_sprTenantDetails != null)
				{
					_sprTenantDetails.Advance += sprTenantDetails_Advance;
					((System.Windows.Forms.Control)_sprTenantDetails).MouseDown += sprTenantDetails_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
		{
			get { return _sprTenantDetails_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprTenantDetails_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.GroupBox grpITR2CoOwnProperty
		{
			get { return _grpITR2CoOwnProperty; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _grpITR2CoOwnProperty = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
		{
			get { return _sprITR2CoOwnerProp; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_sprITR2CoOwnerProp != null)
				{
					_sprITR2CoOwnerProp.Advance -= sprITR2CoOwnerProp_Advance;
					((System.Windows.Forms.Control)_sprITR2CoOwnerProp).MouseDown -= sprITR2CoOwnerProp_MouseDown;
				}
				_sprITR2CoOwnerProp = value;
				if (_sprITR2CoOwnerProp != null)
				{
					_sprITR2CoOwnerProp.Advance += sprITR2CoOwnerProp_Advance;
					((System.Windows.Forms.Control)_sprITR2CoOwnerProp).MouseDown += sprITR2CoOwnerProp_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
		{
			get { return _sprITR2CoOwnerProp_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprITR2CoOwnerProp_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.Button btnTenantDetails
		{
			get { return _btnTenantDetails; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_btnTenantDetails != null)
				{
					_btnTenantDetails.Click -= btnTenantDetails_Click;
				}
				_btnTenantDetails = value;
				if (_btnTenantDetails != null)
				{
					_btnTenantDetails.Click += btnTenantDetails_Click;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
		{
			get { return _sprCGSetOffLOsses; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_sprCGSetOffLOsses != null)
				{
					_sprCGSetOffLOsses.Change -= sprCGSetOffLOsses_Change;
				}
				_sprCGSetOffLOsses = value;
				if (_sprCGSetOffLOsses != null)
				{
					_sprCGSetOffLOsses.Change += sprCGSetOffLOsses_Change;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
		{
			get { return _sprCGSetOffLOsses_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprCGSetOffLOsses_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtTotalDedcuctionAllowable
		{
			get { return _txtTotalDedcuctionAllowable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtTotalDedcuctionAllowable != null)
				{
					_txtTotalDedcuctionAllowable.TextChanged -= txtTotalDedcuctionAllowable_TextChanged;
				}
				_txtTotalDedcuctionAllowable = value;
				if (_txtTotalDedcuctionAllowable != null)
				{
					_txtTotalDedcuctionAllowable.TextChanged += txtTotalDedcuctionAllowable_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label112
		{
			get { return _Label112; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label112 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
		{
			get { return _sprITR2SchdFSI; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_sprITR2SchdFSI != null)
				{
					_sprITR2SchdFSI.ComboCloseUp -= sprITR2SchdFSI_ComboCloseUp;
					((System.Windows.Forms.Control)_sprITR2SchdFSI).KeyDown -= sprITR2SchdFSI_KeyDown;
					((System.Windows.Forms.Control)_sprITR2SchdFSI).KeyUp -= sprITR2SchdFSI_KeyUp;
					((System.Windows.Forms.Control)_sprITR2SchdFSI).MouseDown -= sprITR2SchdFSI_MouseDown;
					_sprITR2SchdFSI.Advance -= sprITR2SchdFSI_Advance;
				}
				_sprITR2SchdFSI = value;
				if (_sprITR2SchdFSI != null)
				{
					_sprITR2SchdFSI.ComboCloseUp += sprITR2SchdFSI_ComboCloseUp;
					((System.Windows.Forms.Control)_sprITR2SchdFSI).KeyDown += sprITR2SchdFSI_KeyDown;
					((System.Windows.Forms.Control)_sprITR2SchdFSI).KeyUp += sprITR2SchdFSI_KeyUp;
					((System.Windows.Forms.Control)_sprITR2SchdFSI).MouseDown += sprITR2SchdFSI_MouseDown;
					_sprITR2SchdFSI.Advance += sprITR2SchdFSI_Advance;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
		{
			get { return _sprITR2SchdFSI_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprITR2SchdFSI_Sheet1 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG
		{
			get { return _sprITR2SchFAG; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_sprITR2SchFAG != null)
				{
					_sprITR2SchFAG.ComboCloseUp -= sprITR2SchFAG_ComboCloseUp;
					((System.Windows.Forms.Control)_sprITR2SchFAG).KeyDown -= sprITR2SchFAG_KeyDown;
					((System.Windows.Forms.Control)_sprITR2SchFAG).KeyUp -= sprITR2SchFAG_KeyUp;
					_sprITR2SchFAG.Advance -= sprITR2SchFAG_Advance;
					((System.Windows.Forms.Control)_sprITR2SchFAG).MouseDown -= sprITR2SchFAG_MouseDown;
					((System.Windows.Forms.Control)_sprITR2SchFAG).Leave -= sprITR2SchFAG_Leave;
					((System.Windows.Forms.Control)_sprITR2SchFAG).Enter -= sprITR2SchFAG_Enter;
				}
				_sprITR2SchFAG = value;
				if (_sprITR2SchFAG != null)
				{
					_sprITR2SchFAG.ComboCloseUp += sprITR2SchFAG_ComboCloseUp;
					((System.Windows.Forms.Control)_sprITR2SchFAG).KeyDown += sprITR2SchFAG_KeyDown;
					((System.Windows.Forms.Control)_sprITR2SchFAG).KeyUp += sprITR2SchFAG_KeyUp;
					_sprITR2SchFAG.Advance += sprITR2SchFAG_Advance;
					((System.Windows.Forms.Control)_sprITR2SchFAG).MouseDown += sprITR2SchFAG_MouseDown;
					((System.Windows.Forms.Control)_sprITR2SchFAG).Leave += sprITR2SchFAG_Leave;
					((System.Windows.Forms.Control)_sprITR2SchFAG).Enter += sprITR2SchFAG_Enter;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1
		{
			get { return _sprITR2SchFAG_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprITR2SchFAG_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.Label Label116
		{
			get { return _Label116; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label116 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
		{
			get { return _sprITR2SchFAF; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_sprITR2SchFAF != null)
				{
					_sprITR2SchFAF.ComboCloseUp -= sprSchITR2FAF_ComboCloseUp;
					((System.Windows.Forms.Control)_sprITR2SchFAF).KeyDown -= sprITR2SchFAF_KeyDown;
					((System.Windows.Forms.Control)_sprITR2SchFAF).KeyUp -= sprITR2SchFAF_KeyUp;
					_sprITR2SchFAF.Advance -= sprITR2SchFAF_Advance;
					((System.Windows.Forms.Control)_sprITR2SchFAF).MouseDown -= sprITR2SchFAF_MouseDown;
					((System.Windows.Forms.Control)_sprITR2SchFAF).Enter -= sprITR2SchFAF_Enter;
					((System.Windows.Forms.Control)_sprITR2SchFAF).Leave -= sprITR2SchFAF_Leave;
				}
				_sprITR2SchFAF = value;
				if (_sprITR2SchFAF != null)
				{
					_sprITR2SchFAF.ComboCloseUp += sprSchITR2FAF_ComboCloseUp;
					((System.Windows.Forms.Control)_sprITR2SchFAF).KeyDown += sprITR2SchFAF_KeyDown;
					((System.Windows.Forms.Control)_sprITR2SchFAF).KeyUp += sprITR2SchFAF_KeyUp;
					_sprITR2SchFAF.Advance += sprITR2SchFAF_Advance;
					((System.Windows.Forms.Control)_sprITR2SchFAF).MouseDown += sprITR2SchFAF_MouseDown;
					((System.Windows.Forms.Control)_sprITR2SchFAF).Enter += sprITR2SchFAF_Enter;
					((System.Windows.Forms.Control)_sprITR2SchFAF).Leave += sprITR2SchFAF_Leave;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
		{
			get { return _sprITR2SchFAF_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprITR2SchFAF_Sheet1 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
		{
			get { return _sprITR2SchFAE; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_sprITR2SchFAE != null)
				{
					_sprITR2SchFAE.ComboCloseUp -= sprITR2SchFAE_ComboCloseUp1;
					_sprITR2SchFAE.Advance -= sprITR2SchFAE_Advance;
					((System.Windows.Forms.Control)_sprITR2SchFAE).MouseDown -= sprITR2SchFAE_MouseDown;
					((System.Windows.Forms.Control)_sprITR2SchFAE).Leave -= sprITR2SchFAE_Leave;
					((System.Windows.Forms.Control)_sprITR2SchFAE).Enter -= sprSchITR2FAE_Enter;
				}
				_sprITR2SchFAE = value;
				if (_sprITR2SchFAE != null)
				{
					_sprITR2SchFAE.ComboCloseUp += sprITR2SchFAE_ComboCloseUp1;
					_sprITR2SchFAE.Advance += sprITR2SchFAE_Advance;
					((System.Windows.Forms.Control)_sprITR2SchFAE).MouseDown += sprITR2SchFAE_MouseDown;
					((System.Windows.Forms.Control)_sprITR2SchFAE).Leave += sprITR2SchFAE_Leave;
					((System.Windows.Forms.Control)_sprITR2SchFAE).Enter += sprSchITR2FAE_Enter;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
		{
			get { return _sprITR2SchFAE_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprITR2SchFAE_Sheet1 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
		{
			get { return _sprITR2SchFAD; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_sprITR2SchFAD != null)
				{
					_sprITR2SchFAD.ComboCloseUp -= sprSchITR2FAD_ComboCloseUp;
					((System.Windows.Forms.Control)_sprITR2SchFAD).KeyDown -= sprITR2SchFAD_KeyDown;
					((System.Windows.Forms.Control)_sprITR2SchFAD).KeyUp -= sprITR2SchFAD_KeyUp;
					_sprITR2SchFAD.Advance -= sprITR2SchFAD_Advance;
					((System.Windows.Forms.Control)_sprITR2SchFAD).MouseDown -= sprITR2SchFAD_MouseDown;
					((System.Windows.Forms.Control)_sprITR2SchFAD).Enter -= sprSchITR2FAD_Enter;
					((System.Windows.Forms.Control)_sprITR2SchFAD).Leave -= sprITR2SchFAD_Leave;
				}
				_sprITR2SchFAD = value;
				if (_sprITR2SchFAD != null)
				{
					_sprITR2SchFAD.ComboCloseUp += sprSchITR2FAD_ComboCloseUp;
					((System.Windows.Forms.Control)_sprITR2SchFAD).KeyDown += sprITR2SchFAD_KeyDown;
					((System.Windows.Forms.Control)_sprITR2SchFAD).KeyUp += sprITR2SchFAD_KeyUp;
					_sprITR2SchFAD.Advance += sprITR2SchFAD_Advance;
					((System.Windows.Forms.Control)_sprITR2SchFAD).MouseDown += sprITR2SchFAD_MouseDown;
					((System.Windows.Forms.Control)_sprITR2SchFAD).Enter += sprSchITR2FAD_Enter;
					((System.Windows.Forms.Control)_sprITR2SchFAD).Leave += sprITR2SchFAD_Leave;
				}
			}
		}
	}
}
