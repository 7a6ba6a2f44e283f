using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
        {
            get
            {
                return _sprITR2SchFAE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAE_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAE_ComboCloseUp;
                MouseEventHandler value4 = sprITR2SchFAE_MouseDown;
                EventHandler value5 = sprITR2SchFAE_Enter;
                EventHandler value6 = sprITR2SchFAE_Leave;
                FarPoint.Win.Spread.FpSpread sprITR2SchFAE = _sprITR2SchFAE;
                if (sprITR2SchFAE != null)
                {
                    sprITR2SchFAE.Advance -= value2;
                    sprITR2SchFAE.ComboCloseUp -= value3;
                    sprITR2SchFAE.MouseDown -= value4;
                    sprITR2SchFAE.Enter -= value5;
                    sprITR2SchFAE.Leave -= value6;
                }
                _sprITR2SchFAE = value;
                sprITR2SchFAE = _sprITR2SchFAE;
                if (sprITR2SchFAE != null)
                {
                    sprITR2SchFAE.Advance += value2;
                    sprITR2SchFAE.ComboCloseUp += value3;
                    sprITR2SchFAE.MouseDown += value4;
                    sprITR2SchFAE.Enter += value5;
                    sprITR2SchFAE.Leave += value6;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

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

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
        {
            get
            {
                return _sprITR2SchFAD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAD_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprSchITR2FAD_ComboCloseUp;
                KeyEventHandler value4 = sprITR2SchFAD_KeyDown;
                KeyEventHandler value5 = sprITR2SchFAD_KeyUp;
                MouseEventHandler value6 = sprITR2SchFAD_MouseDown;
                EventHandler value7 = sprITR2SchFAD_Enter;
                EventHandler value8 = sprITR2SchFAD_Leave;
                FarPoint.Win.Spread.FpSpread sprITR2SchFAD = _sprITR2SchFAD;
                if (sprITR2SchFAD != null)
                {
                    sprITR2SchFAD.Advance -= value2;
                    sprITR2SchFAD.ComboCloseUp -= value3;
                    sprITR2SchFAD.KeyDown -= value4;
                    sprITR2SchFAD.KeyUp -= value5;
                    sprITR2SchFAD.MouseDown -= value6;
                    sprITR2SchFAD.Enter -= value7;
                    sprITR2SchFAD.Leave -= value8;
                }
                _sprITR2SchFAD = value;
                sprITR2SchFAD = _sprITR2SchFAD;
                if (sprITR2SchFAD != null)
                {
                    sprITR2SchFAD.Advance += value2;
                    sprITR2SchFAD.ComboCloseUp += value3;
                    sprITR2SchFAD.KeyDown += value4;
                    sprITR2SchFAD.KeyUp += value5;
                    sprITR2SchFAD.MouseDown += value6;
                    sprITR2SchFAD.Enter += value7;
                    sprITR2SchFAD.Leave += value8;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;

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

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
        {
            get
            {
                return _sprITR2SchFAC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAC_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprSchITR2FAC_ComboCloseUp;
                KeyEventHandler value4 = sprITR2SchFAC_KeyDown;
                KeyEventHandler value5 = sprITR2SchFAC_KeyUp;
                MouseEventHandler value6 = sprITR2SchFAC_MouseDown;
                EventHandler value7 = sprITR2SchFAC_Enter;
                EventHandler value8 = sprITR2SchFAC_Leave;
                FarPoint.Win.Spread.FpSpread sprITR2SchFAC = _sprITR2SchFAC;
                if (sprITR2SchFAC != null)
                {
                    sprITR2SchFAC.Advance -= value2;
                    sprITR2SchFAC.ComboCloseUp -= value3;
                    sprITR2SchFAC.KeyDown -= value4;
                    sprITR2SchFAC.KeyUp -= value5;
                    sprITR2SchFAC.MouseDown -= value6;
                    sprITR2SchFAC.Enter -= value7;
                    sprITR2SchFAC.Leave -= value8;
                }
                _sprITR2SchFAC = value;
                sprITR2SchFAC = _sprITR2SchFAC;
                if (sprITR2SchFAC != null)
                {
                    sprITR2SchFAC.Advance += value2;
                    sprITR2SchFAC.ComboCloseUp += value3;
                    sprITR2SchFAC.KeyDown += value4;
                    sprITR2SchFAC.KeyUp += value5;
                    sprITR2SchFAC.MouseDown += value6;
                    sprITR2SchFAC.Enter += value7;
                    sprITR2SchFAC.Leave += value8;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;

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

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
        {
            get
            {
                return _sprITR2SchFAB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAB_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprSchITR2FAB_ComboCloseUp;
                KeyEventHandler value4 = sprITR2SchFAB_KeyDown;
                KeyEventHandler value5 = sprITR2SchFAB_KeyUp;
                MouseEventHandler value6 = sprITR2SchFAB_MouseDown;
                EventHandler value7 = sprITR2SchFAB_Enter;
                EventHandler value8 = sprITR2SchFAB_Leave;
                FarPoint.Win.Spread.FpSpread sprITR2SchFAB = _sprITR2SchFAB;
                if (sprITR2SchFAB != null)
                {
                    sprITR2SchFAB.Advance -= value2;
                    sprITR2SchFAB.ComboCloseUp -= value3;
                    sprITR2SchFAB.KeyDown -= value4;
                    sprITR2SchFAB.KeyUp -= value5;
                    sprITR2SchFAB.MouseDown -= value6;
                    sprITR2SchFAB.Enter -= value7;
                    sprITR2SchFAB.Leave -= value8;
                }
                _sprITR2SchFAB = value;
                sprITR2SchFAB = _sprITR2SchFAB;
                if (sprITR2SchFAB != null)
                {
                    sprITR2SchFAB.Advance += value2;
                    sprITR2SchFAB.ComboCloseUp += value3;
                    sprITR2SchFAB.KeyDown += value4;
                    sprITR2SchFAB.KeyUp += value5;
                    sprITR2SchFAB.MouseDown += value6;
                    sprITR2SchFAB.Enter += value7;
                    sprITR2SchFAB.Leave += value8;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;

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

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
        {
            get
            {
                return _sprSchITR2FAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprSchITR2FAA_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprSchITR2FAA_ComboCloseUp;
                KeyEventHandler value4 = sprSchITR2FAA_KeyDown;
                KeyEventHandler value5 = sprSchITR2FAA_KeyUp;
                MouseEventHandler value6 = sprSchITR2FAA_MouseDown;
                EventHandler value7 = sprSchITR2FAA_Enter;
                EventHandler value8 = sprSchITR2FAA_Leave;
                FarPoint.Win.Spread.FpSpread sprSchITR2FAA = _sprSchITR2FAA;
                if (sprSchITR2FAA != null)
                {
                    sprSchITR2FAA.Advance -= value2;
                    sprSchITR2FAA.ComboCloseUp -= value3;
                    sprSchITR2FAA.KeyDown -= value4;
                    sprSchITR2FAA.KeyUp -= value5;
                    sprSchITR2FAA.MouseDown -= value6;
                    sprSchITR2FAA.Enter -= value7;
                    sprSchITR2FAA.Leave -= value8;
                }
                _sprSchITR2FAA = value;
                sprSchITR2FAA = _sprSchITR2FAA;
                if (sprSchITR2FAA != null)
                {
                    sprSchITR2FAA.Advance += value2;
                    sprSchITR2FAA.ComboCloseUp += value3;
                    sprSchITR2FAA.KeyDown += value4;
                    sprSchITR2FAA.KeyUp += value5;
                    sprSchITR2FAA.MouseDown += value6;
                    sprSchITR2FAA.Enter += value7;
                    sprSchITR2FAA.Leave += value8;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;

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

        private Label _Label121;

        internal virtual Label Label121
        {
            get
            {
                return _Label121;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label121 = value;
            }
        }

        private Label _Label120;

        internal virtual Label Label120
        {
            get
            {
                return _Label120;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label120 = value;
            }
        }

        private Label _Label119;

        internal virtual Label Label119
        {
            get
            {
                return _Label119;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label119 = value;
            }
        }

        private Label _Label118;

        internal virtual Label Label118
        {
            get
            {
                return _Label118;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label118 = value;
            }
        }

        private Label _Label117;

        internal virtual Label Label117
        {
            get
            {
                return _Label117;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label117 = value;
            }
        }

        private Label _Label116;

        internal virtual Label Label116
        {
            get
            {
                return _Label116;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label116 = value;
            }
        }

        private Label _Label113;

        internal virtual Label Label113
        {
            get
            {
                return _Label113;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label113 = value;
            }
        }

        private TabPage _TabPage19;

        internal virtual TabPage TabPage19
        {
            get
            {
                return _TabPage19;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage19 = value;
            }
        }

        private Label _Label132;

        internal virtual Label Label132
        {
            get
            {
                return _Label132;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label132 = value;
            }
        }

        private Label _Label128;

        internal virtual Label Label128
        {
            get
            {
                return _Label128;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label128 = value;
            }
        }

        private ComboBox _cboSch5A;

        internal virtual ComboBox cboSch5A
        {
            get
            {
                return _cboSch5A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSch5A = value;
            }
        }

        private Label _Label124;

        internal virtual Label Label124
        {
            get
            {
                return _Label124;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label124 = value;
            }
        }

        private Label _Label220;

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

        private FarPoint.Win.Spread.FpSpread _sprITR2Sch5A;

        internal virtual FarPoint.Win.Spread.FpSpread sprITR2Sch5A
        {
            get
            {
                return _sprITR2Sch5A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2Sch5A = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprITR2Sch5A_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprITR2Sch5A_Sheet1
        {
            get
            {
                return _sprITR2Sch5A_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2Sch5A_Sheet1 = value;
            }
        }

        private TabPage _TabPage14;

        internal virtual TabPage TabPage14
        {
            get
            {
                return _TabPage14;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage14 = value;
            }
        }

        private Label _Label125;

        internal virtual Label Label125
        {
            get
            {
                return _Label125;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label125 = value;
            }
        }

        private TabPage _TabPage21;

        internal virtual TabPage TabPage21
        {
            get
            {
                return _TabPage21;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage21 = value;
            }
        }

        private Label _Label197;

        internal virtual Label Label197
        {
            get
            {
                return _Label197;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label197 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSCHAMT;

        internal virtual FarPoint.Win.Spread.FpSpread sprSCHAMT
        {
            get
            {
                return _sprSCHAMT;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprSCHAMT_Change;
                FarPoint.Win.Spread.FpSpread sprSCHAMT = _sprSCHAMT;
                if (sprSCHAMT != null)
                {
                    sprSCHAMT.Change -= value2;
                }
                _sprSCHAMT = value;
                sprSCHAMT = _sprSCHAMT;
                if (sprSCHAMT != null)
                {
                    sprSCHAMT.Change += value2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSCHAMT_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSCHAMT_Sheet1
        {
            get
            {
                return _sprSCHAMT_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSCHAMT_Sheet1 = value;
            }
        }

        private Label _Label199;

        internal virtual Label Label199
        {
            get
            {
                return _Label199;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label199 = value;
            }
        }

        private TabPage _TabPage22;

        internal virtual TabPage TabPage22
        {
            get
            {
                return _TabPage22;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage22 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80ICIE;

        internal virtual FarPoint.Win.Spread.FpSpread spr80ICIE
        {
            get
            {
                return _spr80ICIE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80ICIE = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80ICIE_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80ICIE_Sheet1
        {
            get
            {
                return _spr80ICIE_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80ICIE_Sheet1 = value;
            }
        }

        private Label _Label202;

        internal virtual Label Label202
        {
            get
            {
                return _Label202;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label202 = value;
            }
        }

        private Label _Label205;

        internal virtual Label Label205
        {
            get
            {
                return _Label205;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label205 = value;
            }
        }

        private ComboBox _cboSec44AAYesNo;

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

        private Label _Label206;

        internal virtual Label Label206
        {
            get
            {
                return _Label206;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label206 = value;
            }
        }

        private Label _Label208;

        internal virtual Label Label208
        {
            get
            {
                return _Label208;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label208 = value;
            }
        }

        private ComboBox _cboSec44ABabYesNo;

        internal virtual ComboBox cboSec44ABabYesNo
        {
            get
            {
                return _cboSec44ABabYesNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = cboSec44ABabYesNo_SelectedIndexChanged;
                ComboBox cboSec44ABabYesNo = _cboSec44ABabYesNo;
                if (cboSec44ABabYesNo != null)
                {
                    cboSec44ABabYesNo.SelectedIndexChanged -= value2;
                }
                _cboSec44ABabYesNo = value;
                cboSec44ABabYesNo = _cboSec44ABabYesNo;
                if (cboSec44ABabYesNo != null)
                {
                    cboSec44ABabYesNo.SelectedIndexChanged += value2;
                }
            }
        }

        private Label _Label207;

        internal virtual Label Label207
        {
            get
            {
                return _Label207;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label207 = value;
            }
        }

        private MaskedTextBox _mskFurnishingDate;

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

        private Label _Label210;

        internal virtual Label Label210
        {
            get
            {
                return _Label210;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label210 = value;
            }
        }

        private ComboBox _cboAccountant;

        internal virtual ComboBox cboAccountant
        {
            get
            {
                return _cboAccountant;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAccountant = value;
            }
        }

        private Label _Label214;

        internal virtual Label Label214
        {
            get
            {
                return _Label214;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label214 = value;
            }
        }

        private Label _Label213;

        internal virtual Label Label213
        {
            get
            {
                return _Label213;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label213 = value;
            }
        }

        private TextBox _mskAudFrmPAN;

        internal virtual TextBox mskAudFrmPAN
        {
            get
            {
                return _mskAudFrmPAN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskAudFrmPAN = value;
            }
        }

        private TextBox _txtAuditorNameProprietorshipFirm;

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

        private ComboBox _cboAuditSec;

        internal virtual ComboBox cboAuditSec
        {
            get
            {
                return _cboAuditSec;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAuditSec = value;
            }
        }
    }
}
