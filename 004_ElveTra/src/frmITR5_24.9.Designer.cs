using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_24 : global::System.Windows.Forms.Form
	{
		internal virtual global::System.Windows.Forms.Label Label33
		{
			get
			{
				return _Label33;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label33 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label252
		{
			get
			{
				return _Label252;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label252 = value;
			}
		}
		internal virtual global::FarPoint.Win.Spread.FpSpread sprAuditSec
		{
			get
			{
				return _sprAuditSec;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprAuditSec_Advance;
				global::System.Windows.Forms.MouseEventHandler eventHandler2 = sprAuditSec_MouseDown;
				if (_sprAuditSec != null)
				{
					_sprAuditSec.Advance -= eventHandler;
					_sprAuditSec.MouseDown -= eventHandler2;
				}
				_sprAuditSec = value;
				if (_sprAuditSec != null)
				{
					_sprAuditSec.Advance += eventHandler;
					_sprAuditSec.MouseDown += eventHandler2;
				}
			}
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprAuditSec_Sheet1
		{
			get
			{
				return _sprAuditSec_Sheet1;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprAuditSec_Sheet1 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label288
		{
			get
			{
				return _Label288;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label288 = value;
			}
		}
		internal virtual global::System.Windows.Forms.ComboBox cbo92E
		{
			get
			{
				return _cbo92E;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cbo92E = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label291
		{
			get
			{
				return _Label291;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label291 = value;
			}
		}
		internal virtual global::System.Windows.Forms.ComboBox cboSec44AAYesNo
		{
			get
			{
				return _cboSec44AAYesNo;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboSec44AAYesNo = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label292
		{
			get
			{
				return _Label292;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label292 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtAuditorMembershipNo
		{
			get
			{
				return _txtAuditorMembershipNo;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtAuditorMembershipNo = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label293
		{
			get
			{
				return _Label293;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label293 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label294
		{
			get
			{
				return _Label294;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label294 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtAuditorNameProprietorshipFirm
		{
			get
			{
				return _txtAuditorNameProprietorshipFirm;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtAuditorNameProprietorshipFirm = value;
			}
		}
		internal virtual global::System.Windows.Forms.ComboBox cboSec44ABabYesNo
		{
			get
			{
				return _cboSec44ABabYesNo;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = cboSec44ABabYesNo_SelectedIndexChanged;
				if (_cboSec44ABabYesNo != null)
				{
					_cboSec44ABabYesNo.SelectedIndexChanged -= eventHandler;
				}
				_cboSec44ABabYesNo = value;
				if (_cboSec44ABabYesNo != null)
				{
					_cboSec44ABabYesNo.SelectedIndexChanged += eventHandler;
				}
			}
		}
		internal virtual global::System.Windows.Forms.Label Label295
		{
			get
			{
				return _Label295;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label295 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox mskAuditorPAN
		{
			get
			{
				return _mskAuditorPAN;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskAuditorPAN = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label296
		{
			get
			{
				return _Label296;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label296 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label297
		{
			get
			{
				return _Label297;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label297 = value;
			}
		}
		internal virtual global::System.Windows.Forms.MaskedTextBox mskDateofAuditReport1
		{
			get
			{
				return _mskDateofAuditReport1;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskDateofAuditReport1 = value;
			}
		}
		internal virtual global::System.Windows.Forms.MaskedTextBox mskFurnishingDate
		{
			get
			{
				return _mskFurnishingDate;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskFurnishingDate = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label298
		{
			get
			{
				return _Label298;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label298 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label72
		{
			get
			{
				return _Label72;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label72 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtTotalRenumeration
		{
			get
			{
				return _txtTotalRenumeration;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalRenumeration = value;
			}
		}
		internal virtual global::FarPoint.Win.Spread.FpSpread sprManagingCompany
		{
			get
			{
				return _sprManagingCompany;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprManagingCompany_Advance;
				global::System.Windows.Forms.MouseEventHandler eventHandler2 = sprManagingCompany_MouseDown;
				global::FarPoint.Win.Spread.ChangeEventHandler eventHandler3 = sprManagingCompany_Change;
				if (_sprManagingCompany != null)
				{
					_sprManagingCompany.Advance -= eventHandler;
					_sprManagingCompany.MouseDown -= eventHandler2;
					_sprManagingCompany.Change -= eventHandler3;
				}
				_sprManagingCompany = value;
				if (_sprManagingCompany != null)
				{
					_sprManagingCompany.Advance += eventHandler;
					_sprManagingCompany.MouseDown += eventHandler2;
					_sprManagingCompany.Change += eventHandler3;
				}
			}
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprManagingCompany_Sheet1
		{
			get
			{
				return _sprManagingCompany_Sheet1;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprManagingCompany_Sheet1 = value;
			}
		}
		internal virtual global::System.Windows.Forms.ComboBox cboIncFrmMemberOfAop
		{
			get
			{
				return _cboIncFrmMemberOfAop;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboIncFrmMemberOfAop = value;
			}
		}
		internal virtual global::System.Windows.Forms.MaskedTextBox mskShareAOP
		{
			get
			{
				return _mskShareAOP;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = mskShareAOP_TextChanged;
				if (_mskShareAOP != null)
				{
					_mskShareAOP.TextChanged -= eventHandler;
				}
				_mskShareAOP = value;
				if (_mskShareAOP != null)
				{
					_mskShareAOP.TextChanged += eventHandler;
				}
			}
		}
		internal virtual global::System.Windows.Forms.ComboBox cboForeignCompany
		{
			get
			{
				return _cboForeignCompany;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboForeignCompany = value;
			}
		}
		internal virtual global::System.Windows.Forms.ComboBox cboMemberChange
		{
			get
			{
				return _cboMemberChange;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboMemberChange = value;
			}
		}
		internal virtual global::FarPoint.Win.Spread.FpSpread sprMemberInfo
		{
			get
			{
				return _sprMemberInfo;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler eventHandler = sprMemberInfo_Change;
				global::FarPoint.Win.Spread.AdvanceEventHandler eventHandler2 = sprMemberInfo_Advance;
				global::System.EventHandler eventHandler3 = sprMemberInfo_Enter;
				global::System.EventHandler eventHandler4 = sprMemberInfo_Leave;
				global::System.Windows.Forms.MouseEventHandler eventHandler5 = sprMemberInfo_MouseDown;
				if (_sprMemberInfo != null)
				{
					_sprMemberInfo.Change -= eventHandler;
					_sprMemberInfo.Advance -= eventHandler2;
					_sprMemberInfo.Enter -= eventHandler3;
					_sprMemberInfo.Leave -= eventHandler4;
					_sprMemberInfo.MouseDown -= eventHandler5;
				}
				_sprMemberInfo = value;
				if (_sprMemberInfo != null)
				{
					_sprMemberInfo.Change += eventHandler;
					_sprMemberInfo.Advance += eventHandler2;
					_sprMemberInfo.Enter += eventHandler3;
					_sprMemberInfo.Leave += eventHandler4;
					_sprMemberInfo.MouseDown += eventHandler5;
				}
			}
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprMemberInfo_Sheet1
		{
			get
			{
				return _sprMemberInfo_Sheet1;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprMemberInfo_Sheet1 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label299
		{
			get
			{
				return _Label299;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label299 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label300
		{
			get
			{
				return _Label300;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label300 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label301
		{
			get
			{
				return _Label301;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label301 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label302
		{
			get
			{
				return _Label302;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label302 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label303
		{
			get
			{
				return _Label303;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label303 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label304
		{
			get
			{
				return _Label304;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label304 = value;
			}
		}
		internal virtual global::FarPoint.Win.Spread.FpSpread sprBusinessActivity
		{
			get
			{
				return _sprBusinessActivity;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = sprBusinessActivity_ComboCloseUp;
				global::System.Windows.Forms.MouseEventHandler eventHandler2 = sprBusinessActivity_MouseDown;
				global::FarPoint.Win.Spread.AdvanceEventHandler eventHandler3 = sprBusinessActivity_Advance;
				if (_sprBusinessActivity != null)
				{
					_sprBusinessActivity.ComboCloseUp -= eventHandler;
					_sprBusinessActivity.MouseDown -= eventHandler2;
					_sprBusinessActivity.Advance -= eventHandler3;
				}
				_sprBusinessActivity = value;
				if (_sprBusinessActivity != null)
				{
					_sprBusinessActivity.ComboCloseUp += eventHandler;
					_sprBusinessActivity.MouseDown += eventHandler2;
					_sprBusinessActivity.Advance += eventHandler3;
				}
			}
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprBusinessActivity_Sheet1
		{
			get
			{
				return _sprBusinessActivity_Sheet1;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprBusinessActivity_Sheet1 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label305
		{
			get
			{
				return _Label305;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label305 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label306
		{
			get
			{
				return _Label306;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label306 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label349
		{
			get
			{
				return _Label349;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label349 = value;
			}
		}
		internal virtual global::System.Windows.Forms.PictureBox PicDSC
		{
			get
			{
				return _PicDSC;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = PicDSC_Click;
				if (_PicDSC != null)
				{
					_PicDSC.Click -= eventHandler;
				}
				_PicDSC = value;
				if (_PicDSC != null)
				{
					_PicDSC.Click += eventHandler;
				}
			}
		}
		internal virtual global::System.Windows.Forms.Label Label351
		{
			get
			{
				return _Label351;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler eventHandler = Label351_Click;
				if (_Label351 != null)
				{
					_Label351.Click -= eventHandler;
				}
				_Label351 = value;
				if (_Label351 != null)
				{
					_Label351.Click += eventHandler;
				}
			}
		}
		internal virtual global::System.Windows.Forms.Label Label353
		{
			get
			{
				return _Label353;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label353 = value;
			}
		}
		internal virtual global::FarPoint.Win.Spread.FpSpread sprSchICDS
		{
			get
			{
				return _sprSchICDS;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler eventHandler = sprSchICDS_Change;
				global::FarPoint.Win.Spread.AdvanceEventHandler eventHandler2 = sprSchICDS_Advance;
				global::System.Windows.Forms.MouseEventHandler eventHandler3 = sprSchICDS_MouseDown;
				if (_sprSchICDS != null)
				{
					_sprSchICDS.Change -= eventHandler;
					_sprSchICDS.Advance -= eventHandler2;
					_sprSchICDS.MouseDown -= eventHandler3;
				}
				_sprSchICDS = value;
				if (_sprSchICDS != null)
				{
					_sprSchICDS.Change += eventHandler;
					_sprSchICDS.Advance += eventHandler2;
					_sprSchICDS.MouseDown += eventHandler3;
				}
			}
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprSchICDS_Sheet1
		{
			get
			{
				return _sprSchICDS_Sheet1;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchICDS_Sheet1 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label71
		{
			get
			{
				return _Label71;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label71 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtSchPTIIncome
		{
			get
			{
				return _txtSchPTIIncome;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtSchPTIIncome = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtSchPTITDS
		{
			get
			{
				return _txtSchPTITDS;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtSchPTITDS = value;
			}
		}
		internal virtual global::FarPoint.Win.Spread.FpSpread sprPTI
		{
			get
			{
				return _sprPTI;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprPTI_Advance;
				global::FarPoint.Win.Spread.ChangeEventHandler eventHandler2 = sprPTI_Change;
				global::System.Windows.Forms.MouseEventHandler eventHandler3 = sprPTI_MouseDown;
				if (_sprPTI != null)
				{
					_sprPTI.Advance -= eventHandler;
					_sprPTI.Change -= eventHandler2;
					_sprPTI.MouseDown -= eventHandler3;
				}
				_sprPTI = value;
				if (_sprPTI != null)
				{
					_sprPTI.Advance += eventHandler;
					_sprPTI.Change += eventHandler2;
					_sprPTI.MouseDown += eventHandler3;
				}
			}
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprPTI_Sheet1
		{
			get
			{
				return _sprPTI_Sheet1;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprPTI_Sheet1 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label177
		{
			get
			{
				return _Label177;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label177 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label287
		{
			get
			{
				return _Label287;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label287 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label286
		{
			get
			{
				return _Label286;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label286 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label279
		{
			get
			{
				return _Label279;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label279 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label289
		{
			get
			{
				return _Label289;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label289 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label282
		{
			get
			{
				return _Label282;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label282 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label281
		{
			get
			{
				return _Label281;
			}

			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label281 = value;
			}
		}
	}
}
