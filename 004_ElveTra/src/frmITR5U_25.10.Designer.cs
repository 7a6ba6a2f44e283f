using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        internal virtual Label Label33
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

        internal virtual Label Label252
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
                var advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprAuditSec_Advance);
                var mouseDownHandler = new MouseEventHandler(sprAuditSec_MouseDown);
                if (_sprAuditSec != null)
                {
                    _sprAuditSec.Advance -= advanceHandler;
                    _sprAuditSec.MouseDown -= mouseDownHandler;
                }
                _sprAuditSec = value;
                if (_sprAuditSec != null)
                {
                    _sprAuditSec.Advance += advanceHandler;
                    _sprAuditSec.MouseDown += mouseDownHandler;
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

        internal virtual Label Label288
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

        internal virtual ComboBox cbo92E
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

        internal virtual Label Label291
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

        internal virtual ComboBox cboSec44AAYesNo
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

        internal virtual Label Label292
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

        internal virtual TextBox txtAuditorMembershipNo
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

        internal virtual Label Label293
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

        internal virtual Label Label294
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

        internal virtual TextBox txtAuditorNameProprietorshipFirm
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

        internal virtual ComboBox cboSec44ABabYesNo
        {
            get
            {
                return _cboSec44ABabYesNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var selectedIndexChangedHandler = new System.EventHandler(cboSec44ABabYesNo_SelectedIndexChanged);
                if (_cboSec44ABabYesNo != null)
                {
                    _cboSec44ABabYesNo.SelectedIndexChanged -= selectedIndexChangedHandler;
                }
                _cboSec44ABabYesNo = value;
                if (_cboSec44ABabYesNo != null)
                {
                    _cboSec44ABabYesNo.SelectedIndexChanged += selectedIndexChangedHandler;
                }
            }
        }

        internal virtual Label Label295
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

        internal virtual TextBox mskAuditorPAN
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

        internal virtual Label Label296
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

        internal virtual MaskedTextBox mskDateofAuditReport1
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

        internal virtual MaskedTextBox mskFurnishingDate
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

        internal virtual Label Label298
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

        internal virtual Label Label72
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

        internal virtual TextBox txtTotalRenumeration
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
                var advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprManagingCompany_Advance);
                var mouseDownHandler = new MouseEventHandler(sprManagingCompany_MouseDown);
                var changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprManagingCompany_Change);
                if (_sprManagingCompany != null)
                {
                    _sprManagingCompany.Advance -= advanceHandler;
                    _sprManagingCompany.MouseDown -= mouseDownHandler;
                    _sprManagingCompany.Change -= changeHandler;
                }
                _sprManagingCompany = value;
                if (_sprManagingCompany != null)
                {
                    _sprManagingCompany.Advance += advanceHandler;
                    _sprManagingCompany.MouseDown += mouseDownHandler;
                    _sprManagingCompany.Change += changeHandler;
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

        internal virtual ComboBox cboIncFrmMemberOfAop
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

        internal virtual MaskedTextBox mskShareAOP
        {
            get
            {
                return _mskShareAOP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChangedHandler = new System.EventHandler(mskShareAOP_TextChanged);
                if (_mskShareAOP != null)
                {
                    _mskShareAOP.TextChanged -= textChangedHandler;
                }
                _mskShareAOP = value;
                if (_mskShareAOP != null)
                {
                    _mskShareAOP.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual ComboBox cboForeignCompany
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

        internal virtual ComboBox cboMemberChange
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
                var changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprMemberInfo_Change);
                var advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprMemberInfo_Advance);
                var enterHandler = new System.EventHandler(sprMemberInfo_Enter);
                var leaveHandler = new System.EventHandler(sprMemberInfo_Leave);
                var mouseDownHandler = new MouseEventHandler(sprMemberInfo_MouseDown);
                if (_sprMemberInfo != null)
                {
                    _sprMemberInfo.Change -= changeHandler;
                    _sprMemberInfo.Advance -= advanceHandler;
                    _sprMemberInfo.Enter -= enterHandler;
                    _sprMemberInfo.Leave -= leaveHandler;
                    _sprMemberInfo.MouseDown -= mouseDownHandler;
                }
                _sprMemberInfo = value;
                if (_sprMemberInfo != null)
                {
                    _sprMemberInfo.Change += changeHandler;
                    _sprMemberInfo.Advance += advanceHandler;
                    _sprMemberInfo.Enter += enterHandler;
                    _sprMemberInfo.Leave += leaveHandler;
                    _sprMemberInfo.MouseDown += mouseDownHandler;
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

        internal virtual Label Label299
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

        internal virtual Label Label300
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

        internal virtual Label Label301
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

        internal virtual Label Label302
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

        internal virtual Label Label303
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

        internal virtual Label Label304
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
                var comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprBusinessActivity_ComboCloseUp);
                var mouseDownHandler = new MouseEventHandler(sprBusinessActivity_MouseDown);
                var advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprBusinessActivity_Advance);
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.ComboCloseUp -= comboCloseUpHandler;
                    _sprBusinessActivity.MouseDown -= mouseDownHandler;
                    _sprBusinessActivity.Advance -= advanceHandler;
                }
                _sprBusinessActivity = value;
                if (_sprBusinessActivity != null)
                {
                    _sprBusinessActivity.ComboCloseUp += comboCloseUpHandler;
                    _sprBusinessActivity.MouseDown += mouseDownHandler;
                    _sprBusinessActivity.Advance += advanceHandler;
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

        internal virtual Label Label305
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

        internal virtual Label Label306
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

        internal virtual PictureBox PicDSC
        {
            get
            {
                return _PicDSC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new System.EventHandler(PicDSC_Click);
                if (_PicDSC != null)
                {
                    _PicDSC.Click -= clickHandler;
                }
                _PicDSC = value;
                if (_PicDSC != null)
                {
                    _PicDSC.Click += clickHandler;
                }
            }
        }

        internal virtual Label Label351
        {
            get
            {
                return _Label351;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new System.EventHandler(Label351_Click);
                if (_Label351 != null)
                {
                    _Label351.Click -= clickHandler;
                }
                _Label351 = value;
                if (_Label351 != null)
                {
                    _Label351.Click += clickHandler;
                }
            }
        }

        internal virtual Label Label353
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
                var changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSchICDS_Change);
                var advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchICDS_Advance);
                var mouseDownHandler = new MouseEventHandler(sprSchICDS_MouseDown);
                if (_sprSchICDS != null)
                {
                    _sprSchICDS.Change -= changeHandler;
                    _sprSchICDS.Advance -= advanceHandler;
                    _sprSchICDS.MouseDown -= mouseDownHandler;
                }
                _sprSchICDS = value;
                if (_sprSchICDS != null)
                {
                    _sprSchICDS.Change += changeHandler;
                    _sprSchICDS.Advance += advanceHandler;
                    _sprSchICDS.MouseDown += mouseDownHandler;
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

        internal virtual Label Label71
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

        internal virtual TextBox txtSchPTIIncome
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

        internal virtual TextBox txtSchPTITDS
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
                var advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprPTI_Advance);
                var changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprPTI_Change);
                var mouseDownHandler = new MouseEventHandler(sprPTI_MouseDown);
                if (_sprPTI != null)
                {
                    _sprPTI.Advance -= advanceHandler;
                    _sprPTI.Change -= changeHandler;
                    _sprPTI.MouseDown -= mouseDownHandler;
                }
                _sprPTI = value;
                if (_sprPTI != null)
                {
                    _sprPTI.Advance += advanceHandler;
                    _sprPTI.Change += changeHandler;
                    _sprPTI.MouseDown += mouseDownHandler;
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

        internal virtual Label Label287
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

        internal virtual Label Label286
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

        internal virtual Label Label279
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

        internal virtual Label Label289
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

        internal virtual Label Label282
        {
            get
            {
                return _Label282;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new System.EventHandler(Label282_Click);
                if (_Label282 != null)
                {
                    _Label282.Click -= clickHandler;
                }
                _Label282 = value;
                if (_Label282 != null)
                {
                    _Label282.Click += clickHandler;
                }
            }
        }
    }
}
