using BriteRex.API21;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label33
		{
			get
			{
				return _Label33;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label33 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label252
		{
			get
			{
				return _Label252;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label252 = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprAuditSec
		{
			get
			{
				return _sprAuditSec;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj0 = new FarPoint.Win.Spread.AdvanceEventHandler(sprAuditSec_Advance);
				System.Windows.Forms.MouseEventHandler obj1 = new System.Windows.Forms.MouseEventHandler(sprAuditSec_MouseDown);
				FarPoint.Win.Spread.FpSpread obj2 = _sprAuditSec;
				if (obj2 != null)
				{
					obj2.Advance -= obj0;
					((System.Windows.Forms.Control)obj2).MouseDown -= obj1;
				}
				
				_sprAuditSec = value;
				obj2 = _sprAuditSec;
				if (obj2 != null)
				{
					obj2.Advance += obj0;
					((System.Windows.Forms.Control)obj2).MouseDown += obj1;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprAuditSec_Sheet1
		{
			get
			{
				return _sprAuditSec_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprAuditSec_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label288
		{
			get
			{
				return _Label288;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label288 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cbo92E
		{
			get
			{
				return _cbo92E;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cbo92E = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label291
		{
			get
			{
				return _Label291;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label291 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboSec44AAYesNo
		{
			get
			{
				return _cboSec44AAYesNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboSec44AAYesNo = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label292
		{
			get
			{
				return _Label292;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label292 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtAuditorMembershipNo
		{
			get
			{
				return _txtAuditorMembershipNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAuditorMembershipNo = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label293
		{
			get
			{
				return _Label293;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label293 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label294
		{
			get
			{
				return _Label294;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label294 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtAuditorNameProprietorshipFirm
		{
			get
			{
				return _txtAuditorNameProprietorshipFirm;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAuditorNameProprietorshipFirm = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboSec44ABabYesNo
		{
			get
			{
				return _cboSec44ABabYesNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj0 = new System.EventHandler(cboSec44ABabYesNo_SelectedIndexChanged);
				System.Windows.Forms.ComboBox obj1 = _cboSec44ABabYesNo;
				if (obj1 != null)
				{
					obj1.SelectedIndexChanged -= obj0;
				}
				
				_cboSec44ABabYesNo = value;
				obj1 = _cboSec44ABabYesNo;
				if (obj1 != null)
				{
					obj1.SelectedIndexChanged += obj0;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label295
		{
			get
			{
				return _Label295;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label295 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox mskAuditorPAN
		{
			get
			{
				return _mskAuditorPAN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskAuditorPAN = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label296
		{
			get
			{
				return _Label296;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label296 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label297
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
		
		internal virtual System.Windows.Forms.MaskedTextBox mskDateofAuditReport1
		{
			get
			{
				return _mskDateofAuditReport1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskDateofAuditReport1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.MaskedTextBox mskFurnishingDate
		{
			get
			{
				return _mskFurnishingDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskFurnishingDate = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label298
		{
			get
			{
				return _Label298;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label298 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label72
		{
			get
			{
				return _Label72;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label72 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtTotalRenumeration
		{
			get
			{
				return _txtTotalRenumeration;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalRenumeration = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprManagingCompany
		{
			get
			{
				return _sprManagingCompany;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj0 = new FarPoint.Win.Spread.AdvanceEventHandler(sprManagingCompany_Advance);
				System.Windows.Forms.MouseEventHandler obj1 = new System.Windows.Forms.MouseEventHandler(sprManagingCompany_MouseDown);
				FarPoint.Win.Spread.ChangeEventHandler obj2 = new FarPoint.Win.Spread.ChangeEventHandler(sprManagingCompany_Change);
				FarPoint.Win.Spread.FpSpread obj3 = _sprManagingCompany;
				if (obj3 != null)
				{
					obj3.Advance -= obj0;
					((System.Windows.Forms.Control)obj3).MouseDown -= obj1;
					obj3.Change -= obj2;
				}
				
				_sprManagingCompany = value;
				obj3 = _sprManagingCompany;
				if (obj3 != null)
				{
					obj3.Advance += obj0;
					((System.Windows.Forms.Control)obj3).MouseDown += obj1;
					obj3.Change += obj2;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprManagingCompany_Sheet1
		{
			get
			{
				return _sprManagingCompany_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprManagingCompany_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboIncFrmMemberOfAop
		{
			get
			{
				return _cboIncFrmMemberOfAop;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboIncFrmMemberOfAop = value;
			}
		}
		
		internal virtual System.Windows.Forms.MaskedTextBox mskShareAOP
		{
			get
			{
				return _mskShareAOP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj0 = new System.EventHandler(mskShareAOP_TextChanged);
				System.Windows.Forms.MaskedTextBox obj1 = _mskShareAOP;
				if (obj1 != null)
				{
					obj1.TextChanged -= obj0;
				}
				
				_mskShareAOP = value;
				obj1 = _mskShareAOP;
				if (obj1 != null)
				{
					obj1.TextChanged += obj0;
				}
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboForeignCompany
		{
			get
			{
				return _cboForeignCompany;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboForeignCompany = value;
			}
		}
		
		internal virtual System.Windows.Forms.ComboBox cboMemberChange
		{
			get
			{
				return _cboMemberChange;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboMemberChange = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprMemberInfo
		{
			get
			{
				return _sprMemberInfo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler obj0 = new FarPoint.Win.Spread.ChangeEventHandler(sprMemberInfo_Change);
				FarPoint.Win.Spread.AdvanceEventHandler obj1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprMemberInfo_Advance);
				System.EventHandler obj2 = new System.EventHandler(sprMemberInfo_Enter);
				System.EventHandler obj3 = new System.EventHandler(sprMemberInfo_Leave);
				System.Windows.Forms.MouseEventHandler obj4 = new System.Windows.Forms.MouseEventHandler(sprMemberInfo_MouseDown);
				FarPoint.Win.Spread.FpSpread obj5 = _sprMemberInfo;
				if (obj5 != null)
				{
					obj5.Change -= obj0;
					obj5.Advance -= obj1;
					((System.Windows.Forms.Control)obj5).Enter -= obj2;
					((System.Windows.Forms.Control)obj5).Leave -= obj3;
					((System.Windows.Forms.Control)obj5).MouseDown -= obj4;
				}
				
				_sprMemberInfo = value;
				obj5 = _sprMemberInfo;
				if (obj5 != null)
				{
					obj5.Change += obj0;
					obj5.Advance += obj1;
					((System.Windows.Forms.Control)obj5).Enter += obj2;
					((System.Windows.Forms.Control)obj5).Leave += obj3;
					((System.Windows.Forms.Control)obj5).MouseDown += obj4;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprMemberInfo_Sheet1
		{
			get
			{
				return _sprMemberInfo_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprMemberInfo_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label299
		{
			get
			{
				return _Label299;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label299 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label300
		{
			get
			{
				return _Label300;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label300 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label301
		{
			get
			{
				return _Label301;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label301 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label302
		{
			get
			{
				return _Label302;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label302 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label303
		{
			get
			{
				return _Label303;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label303 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label304
		{
			get
			{
				return _Label304;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label304 = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprBusinessActivity
		{
			get
			{
				return _sprBusinessActivity;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler obj0 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprBusinessActivity_ComboCloseUp);
				System.Windows.Forms.MouseEventHandler obj1 = new System.Windows.Forms.MouseEventHandler(sprBusinessActivity_MouseDown);
				FarPoint.Win.Spread.AdvanceEventHandler obj2 = new FarPoint.Win.Spread.AdvanceEventHandler(sprBusinessActivity_Advance);
				FarPoint.Win.Spread.FpSpread obj3 = _sprBusinessActivity;
				if (obj3 != null)
				{
					obj3.ComboCloseUp -= obj0;
					((System.Windows.Forms.Control)obj3).MouseDown -= obj1;
					obj3.Advance -= obj2;
				}
				
				_sprBusinessActivity = value;
				obj3 = _sprBusinessActivity;
				if (obj3 != null)
				{
					obj3.ComboCloseUp += obj0;
					((System.Windows.Forms.Control)obj3).MouseDown += obj1;
					obj3.Advance += obj2;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1
		{
			get
			{
				return _sprBusinessActivity_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprBusinessActivity_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label305
		{
			get
			{
				return _Label305;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label305 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label306
		{
			get
			{
				return _Label306;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label306 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label349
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
		
		internal virtual System.Windows.Forms.PictureBox PicDSC
		{
			get
			{
				return _PicDSC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj0 = new System.EventHandler(PicDSC_Click);
				System.Windows.Forms.PictureBox obj1 = _PicDSC;
				if (obj1 != null)
				{
					obj1.Click -= obj0;
				}
				
				_PicDSC = value;
				obj1 = _PicDSC;
				if (obj1 != null)
				{
					obj1.Click += obj0;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label351
		{
			get
			{
				return _Label351;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj0 = new System.EventHandler(Label351_Click);
				System.Windows.Forms.Label obj1 = _Label351;
				if (obj1 != null)
				{
					obj1.Click -= obj0;
				}
				
				_Label351 = value;
				obj1 = _Label351;
				if (obj1 != null)
				{
					obj1.Click += obj0;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label353
		{
			get
			{
				return _Label353;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label353 = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprSchICDS
		{
			get
			{
				return _sprSchICDS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler obj0 = new FarPoint.Win.Spread.ChangeEventHandler(sprSchICDS_Change);
				FarPoint.Win.Spread.AdvanceEventHandler obj1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchICDS_Advance);
				System.Windows.Forms.MouseEventHandler obj2 = new System.Windows.Forms.MouseEventHandler(sprSchICDS_MouseDown);
				FarPoint.Win.Spread.FpSpread obj3 = _sprSchICDS;
				if (obj3 != null)
				{
					obj3.Change -= obj0;
					obj3.Advance -= obj1;
					((System.Windows.Forms.Control)obj3).MouseDown -= obj2;
				}
				
				_sprSchICDS = value;
				obj3 = _sprSchICDS;
				if (obj3 != null)
				{
					obj3.Change += obj0;
					obj3.Advance += obj1;
					((System.Windows.Forms.Control)obj3).MouseDown += obj2;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprSchICDS_Sheet1
		{
			get
			{
				return _sprSchICDS_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchICDS_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label71
		{
			get
			{
				return _Label71;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label71 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtSchPTIIncome
		{
			get
			{
				return _txtSchPTIIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSchPTIIncome = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtSchPTITDS
		{
			get
			{
				return _txtSchPTITDS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSchPTITDS = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprPTI
		{
			get
			{
				return _sprPTI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj0 = new FarPoint.Win.Spread.AdvanceEventHandler(sprPTI_Advance);
				FarPoint.Win.Spread.ChangeEventHandler obj1 = new FarPoint.Win.Spread.ChangeEventHandler(sprPTI_Change);
				System.Windows.Forms.MouseEventHandler obj2 = new System.Windows.Forms.MouseEventHandler(sprPTI_MouseDown);
				FarPoint.Win.Spread.FpSpread obj3 = _sprPTI;
				if (obj3 != null)
				{
					obj3.Advance -= obj0;
					obj3.Change -= obj1;
					((System.Windows.Forms.Control)obj3).MouseDown -= obj2;
				}
				
				_sprPTI = value;
				obj3 = _sprPTI;
				if (obj3 != null)
				{
					obj3.Advance += obj0;
					obj3.Change += obj1;
					((System.Windows.Forms.Control)obj3).MouseDown += obj2;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprPTI_Sheet1
		{
			get
			{
				return _sprPTI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprPTI_Sheet1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label177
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
		
		internal virtual System.Windows.Forms.Label Label287
		{
			get
			{
				return _Label287;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label287 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label286
		{
			get
			{
				return _Label286;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label286 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label279
		{
			get
			{
				return _Label279;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label279 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label289
		{
			get
			{
				return _Label289;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label289 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label282
		{
			get
			{
				return _Label282;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label282 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label281
		{
			get
			{
				return _Label281;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label281 = value;
			}
		}
	}
}
