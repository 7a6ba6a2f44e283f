using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchITR2FA4;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler withEvent = sprSchITR2FA4_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler withEvent1 = sprSchITR2FA4_ComboCloseUp;
                EventHandler withEvent2 = sprSchITR2FA4_Leave;
                EventHandler withEvent3 = sprSchITR2FA4_Enter;
                MouseEventHandler withEvent4 = sprSchITR2FA4_MouseDown;
                if (_sprSchITR2FA4 != null)
                {
                    _sprSchITR2FA4.Advance -= withEvent;
                    _sprSchITR2FA4.ComboCloseUp -= withEvent1;
                    _sprSchITR2FA4.Leave -= withEvent2;
                    _sprSchITR2FA4.Enter -= withEvent3;
                    _sprSchITR2FA4.MouseDown -= withEvent4;
                }
                _sprSchITR2FA4 = value;
                if (_sprSchITR2FA4 != null)
                {
                    _sprSchITR2FA4.Advance += withEvent;
                    _sprSchITR2FA4.ComboCloseUp += withEvent1;
                    _sprSchITR2FA4.Leave += withEvent2;
                    _sprSchITR2FA4.Enter += withEvent3;
                    _sprSchITR2FA4.MouseDown += withEvent4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchITR2FA4_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA4_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchITR2FA3;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler withEvent = sprSchITR2FA3_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler withEvent1 = sprSchITR2FA3_ComboCloseUp;
                EventHandler withEvent2 = sprSchITR2FA3_Leave;
                EventHandler withEvent3 = sprSchITR2FA3_Enter;
                MouseEventHandler withEvent4 = sprSchITR2FA3_MouseDown;
                if (_sprSchITR2FA3 != null)
                {
                    _sprSchITR2FA3.Advance -= withEvent;
                    _sprSchITR2FA3.ComboCloseUp -= withEvent1;
                    _sprSchITR2FA3.Leave -= withEvent2;
                    _sprSchITR2FA3.Enter -= withEvent3;
                    _sprSchITR2FA3.MouseDown -= withEvent4;
                }
                _sprSchITR2FA3 = value;
                if (_sprSchITR2FA3 != null)
                {
                    _sprSchITR2FA3.Advance += withEvent;
                    _sprSchITR2FA3.ComboCloseUp += withEvent1;
                    _sprSchITR2FA3.Leave += withEvent2;
                    _sprSchITR2FA3.Enter += withEvent3;
                    _sprSchITR2FA3.MouseDown += withEvent4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchITR2FA3_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA3_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchITR2FA2;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler withEvent = sprSchITR2FA2_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler withEvent1 = sprSchITR2FA2_ComboCloseUp;
                EventHandler withEvent2 = sprSchITR2FA2_Leave;
                EventHandler withEvent3 = sprSchITR2FA2_Enter;
                MouseEventHandler withEvent4 = sprSchITR2FA2_MouseDown;
                if (_sprSchITR2FA2 != null)
                {
                    _sprSchITR2FA2.Advance -= withEvent;
                    _sprSchITR2FA2.ComboCloseUp -= withEvent1;
                    _sprSchITR2FA2.Leave -= withEvent2;
                    _sprSchITR2FA2.Enter -= withEvent3;
                    _sprSchITR2FA2.MouseDown -= withEvent4;
                }
                _sprSchITR2FA2 = value;
                if (_sprSchITR2FA2 != null)
                {
                    _sprSchITR2FA2.Advance += withEvent;
                    _sprSchITR2FA2.ComboCloseUp += withEvent1;
                    _sprSchITR2FA2.Leave += withEvent2;
                    _sprSchITR2FA2.Enter += withEvent3;
                    _sprSchITR2FA2.MouseDown += withEvent4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchITR2FA2_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA2_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label415
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label415;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label415 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label416
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label416;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label416 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label417
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label417;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label417 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboBusinessTrustFlag
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboBusinessTrustFlag;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboBusinessTrustFlag = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label418
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label418;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label418 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSec115UB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboSec115UB;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboSec115UB = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label419
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label419;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label419 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboNRIPE
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboNRIPE;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboNRIPE = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboForeignExchangeFlag
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboForeignExchangeFlag;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboForeignExchangeFlag = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboAsseseeRepFlg
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboAsseseeRepFlg;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEvent = cboAsseseeRepFlg_SelectedIndexChanged;
                if (_cboAsseseeRepFlg != null)
                {
                    _cboAsseseeRepFlg.SelectedIndexChanged -= withEvent;
                }

                _cboAsseseeRepFlg = value;
                if (_cboAsseseeRepFlg != null)
                {
                    _cboAsseseeRepFlg.SelectedIndexChanged += withEvent;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboStartUpDPIITFlag
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboStartUpDPIITFlag;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboStartUpDPIITFlag = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label420
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label420;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label420 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRecgnNumAllottedByDPIIT
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtRecgnNumAllottedByDPIIT;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtRecgnNumAllottedByDPIIT = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label29
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label29;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label29 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCertificationNumber
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCertificationNumber;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCertificationNumber = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label421
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label421;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label421 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboInterMinisterialCertFlag
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboInterMinisterialCertFlag;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboInterMinisterialCertFlag = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label28
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label28;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label28 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboRepCapacity
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboRepCapacity;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboRepCapacity = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label253
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label253;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label253 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprGST
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprGST;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler withEvent = sprGST_MouseDown;
                if (_sprGST != null)
                {
                    _sprGST.MouseDown -= withEvent;
                }

                _sprGST = value;
                if (_sprGST != null)
                {
                    _sprGST.MouseDown += withEvent;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprGST_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprGST_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label422
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label422;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label422 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCapitalBalance
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCapitalBalance;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCapitalBalance = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalAmtOfShare
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalAmtOfShare;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtOfShare = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label423
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label423;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label423 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label424
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label424;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label424 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNumberOfFirms
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtNumberOfFirms;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNumberOfFirms = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label425
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label425;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label425 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchIFPartenerDetail
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchIFPartenerDetail;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler withEvent = sprSchIFPartenerDetail_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler withEvent1 = sprSchIFPartenerDetail_Change;
                FarPoint.Win.Spread.AdvanceEventHandler withEvent2 = sprSchIFPartenerDetail_Advance;
                if (_sprSchIFPartenerDetail != null)
                {
                    _sprSchIFPartenerDetail.MouseDown -= withEvent;
                    _sprSchIFPartenerDetail.Change -= withEvent1;
                    _sprSchIFPartenerDetail.Advance -= withEvent2;
                }

                _sprSchIFPartenerDetail = value;
                if (_sprSchIFPartenerDetail != null)
                {
                    _sprSchIFPartenerDetail.MouseDown += withEvent;
                    _sprSchIFPartenerDetail.Change += withEvent1;
                    _sprSchIFPartenerDetail.Advance += withEvent2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchIFPartenerDetail_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchIFPartenerDetail_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchIFPartenerDetail_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprLTCG;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler withEvent = sprLTCG_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler withEvent1 = sprLTCG_ButtonClicked;
                if (_sprLTCG != null)
                {
                    _sprLTCG.Change -= withEvent;
                    _sprLTCG.ButtonClicked -= withEvent1;
                }

                _sprLTCG = value;
                if (_sprLTCG != null)
                {
                    _sprLTCG.Change += withEvent;
                    _sprLTCG.ButtonClicked += withEvent1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprLTCG_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCG_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label365
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label365;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label365 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIncInvstmntFundRefrd
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIncInvstmntFundRefrd;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEvent = txtDeduction10A_TextChanged;
                if (_txtIncInvstmntFundRefrd != null)
                {
                    _txtIncInvstmntFundRefrd.TextChanged -= withEvent;
                }

                _txtIncInvstmntFundRefrd = value;
                if (_txtIncInvstmntFundRefrd != null)
                {
                    _txtIncInvstmntFundRefrd.TextChanged += withEvent;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label426
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label426;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label426 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIncBusTrustRefrd
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIncBusTrustRefrd;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEvent = txtDeduction10A_TextChanged;
                if (_txtIncBusTrustRefrd != null)
                {
                    _txtIncBusTrustRefrd.TextChanged -= withEvent;
                }

                _txtIncBusTrustRefrd = value;
                if (_txtIncBusTrustRefrd != null)
                {
                    _txtIncBusTrustRefrd.TextChanged += withEvent;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label427
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label427;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label427 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIncNtFrmngPartOfTotalInc
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIncNtFrmngPartOfTotalInc;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEvent = txtGrossTotalIncome_TextChanged;
                if (_txtIncNtFrmngPartOfTotalInc != null)
                {
                    _txtIncNtFrmngPartOfTotalInc.TextChanged -= withEvent;
                }

                _txtIncNtFrmngPartOfTotalInc = value;
                if (_txtIncNtFrmngPartOfTotalInc != null)
                {
                    _txtIncNtFrmngPartOfTotalInc.TextChanged += withEvent;
                }
            }
        }

        internal virtual System.Windows.Forms.ToolTip ToolTip2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _ToolTip2;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ToolTip2 = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grbITRDetails
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _grbITRDetails;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbITRDetails = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnITRDetails
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnITRDetails;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler withEvent = btnITRDetails_Click;
                if (_btnITRDetails != null)
                {
                    _btnITRDetails.Click -= withEvent;
                }

                _btnITRDetails = value;
                if (_btnITRDetails != null)
                {
                    _btnITRDetails.Click += withEvent;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRDetails
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtITRDetails;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRDetails = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITRDetails;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler withEvent = sprITRDetails_Advance;
                FarPoint.Win.Spread.ChangeEventHandler withEvent1 = sprITRDetails_Change;
                MouseEventHandler withEvent2 = sprITRDetails_MouseDown;
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.Advance -= withEvent;
                    _sprITRDetails.Change -= withEvent1;
                    _sprITRDetails.MouseDown -= withEvent2;
                }

                _sprITRDetails = value;
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.Advance += withEvent;
                    _sprITRDetails.Change += withEvent1;
                    _sprITRDetails.MouseDown += withEvent2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprITRDetails_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITRDetails_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label429
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label429;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label429 = value;
            }
        }
    }
}
