using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
        {
            get => _txt80GGCeligibleamt;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txt80GGCeligibleamt = value;
        }

        internal virtual FpSpread spr80GGC
        {
            get => _spr80GGC;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = spr80GGC_Advance;
                MouseEventHandler handler1 = spr80GGC_MouseDown;
                EventHandler handler2 = spr80GGC_Leave;
                EventHandler handler3 = spr80GGC_Enter;
                ChangeEventHandler handler4 = spr80GGC_Change;
                if (_spr80GGC != null)
                {
                    _spr80GGC.Advance -= handler;
                    ((System.Windows.Forms.Control)_spr80GGC).MouseDown -= handler1;
                    ((System.Windows.Forms.Control)_spr80GGC).Leave -= handler2;
                    ((System.Windows.Forms.Control)_spr80GGC).Enter -= handler3;
                    _spr80GGC.Change -= handler4;
                }

                _spr80GGC = value;
                if (_spr80GGC != null)
                {
                    _spr80GGC.Advance += handler;
                    ((System.Windows.Forms.Control)_spr80GGC).MouseDown += handler1;
                    ((System.Windows.Forms.Control)_spr80GGC).Leave += handler2;
                    ((System.Windows.Forms.Control)_spr80GGC).Enter += handler3;
                    _spr80GGC.Change += handler4;
                }
            }
        }

        internal virtual SheetView spr80GGC_Sheet1
        {
            get => _spr80GGC_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _spr80GGC_Sheet1 = value;
        }

        internal virtual System.Windows.Forms.Label Label478
        {
            get => _Label478;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label478 = value;
        }

        internal virtual System.Windows.Forms.TextBox txt80GGADonation
        {
            get => _txt80GGADonation;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txt80GGADonation = value;
        }

        internal virtual System.Windows.Forms.TextBox txt80GGACash
        {
            get => _txt80GGACash;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txt80GGACash = value;
        }

        internal virtual System.Windows.Forms.TextBox txt80GGAOthMode
        {
            get => _txt80GGAOthMode;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txt80GGAOthMode = value;
        }

        internal virtual System.Windows.Forms.TextBox txt80GGAEligibleDon
        {
            get => _txt80GGAEligibleDon;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txt80GGAEligibleDon = value;
        }

        internal virtual System.Windows.Forms.Label Label452
        {
            get => _Label452;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label452 = value;
        }

        internal virtual FpSpread spr80GGA
        {
            get => _spr80GGA;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = spr80GGA_Enter;
                EventHandler handler1 = spr80GGA_Leave;
                AdvanceEventHandler handler2 = spr80GGA_Advance;
                ChangeEventHandler handler3 = spr80GGA_Change;
                MouseEventHandler handler4 = spr80GGA_MouseDown;
                if (_spr80GGA != null)
                {
                    ((System.Windows.Forms.Control)_spr80GGA).Enter -= handler;
                    ((System.Windows.Forms.Control)_spr80GGA).Leave -= handler1;
                    _spr80GGA.Advance -= handler2;
                    _spr80GGA.Change -= handler3;
                    ((System.Windows.Forms.Control)_spr80GGA).MouseDown -= handler4;
                }

                _spr80GGA = value;
                if (_spr80GGA != null)
                {
                    ((System.Windows.Forms.Control)_spr80GGA).Enter += handler;
                    ((System.Windows.Forms.Control)_spr80GGA).Leave += handler1;
                    _spr80GGA.Advance += handler2;
                    _spr80GGA.Change += handler3;
                    ((System.Windows.Forms.Control)_spr80GGA).MouseDown += handler4;
                }
            }
        }

        internal virtual SheetView spr80GGA_Sheet1
        {
            get => _spr80GGA_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _spr80GGA_Sheet1 = value;
        }

        internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
        {
            get => _txtTotalOthDonat80G;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTotalOthDonat80G = value;
        }

        internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
        {
            get => _txtTotalCashDonat80G;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTotalCashDonat80G = value;
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationD
        {
            get => _txtOthDonationD;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtOthDonationA_TextChanged;
                if (_txtOthDonationD != null)
                {
                    _txtOthDonationD.TextChanged -= handler;
                }

                _txtOthDonationD = value;
                if (_txtOthDonationD != null)
                {
                    _txtOthDonationD.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationd
        {
            get => _txtCashDonationd;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtCashDonationA_TextChanged;
                if (_txtCashDonationd != null)
                {
                    _txtCashDonationd.TextChanged -= handler;
                }

                _txtCashDonationd = value;
                if (_txtCashDonationd != null)
                {
                    _txtCashDonationd.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationC
        {
            get => _txtOthDonationC;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtOthDonationA_TextChanged;
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged -= handler;
                }

                _txtOthDonationC = value;
                if (_txtOthDonationC != null)
                {
                    _txtOthDonationC.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationC
        {
            get => _txtCashDonationC;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtCashDonationA_TextChanged;
                if (_txtCashDonationC != null)
                {
                    _txtCashDonationC.TextChanged -= handler;
                }

                _txtCashDonationC = value;
                if (_txtCashDonationC != null)
                {
                    _txtCashDonationC.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationB
        {
            get => _txtCashDonationB;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtCashDonationA_TextChanged;
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged -= handler;
                }

                _txtCashDonationB = value;
                if (_txtCashDonationB != null)
                {
                    _txtCashDonationB.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationB
        {
            get => _txtOthDonationB;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtOthDonationA_TextChanged;
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged -= handler;
                }

                _txtOthDonationB = value;
                if (_txtOthDonationB != null)
                {
                    _txtOthDonationB.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationA
        {
            get => _txtOthDonationA;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtOthDonationA_TextChanged;
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged -= handler;
                }

                _txtOthDonationA = value;
                if (_txtOthDonationA != null)
                {
                    _txtOthDonationA.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationA
        {
            get => _txtCashDonationA;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtCashDonationA_TextChanged;
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged -= handler;
                }

                _txtCashDonationA = value;
                if (_txtCashDonationA != null)
                {
                    _txtCashDonationA.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalElgDonation
        {
            get => _txtTotalElgDonation;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTotalElgDonation = value;
        }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationD
        {
            get => _txtELgAmtDonationD;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationD != null)
                {
                    _txtELgAmtDonationD.TextChanged -= handler;
                }

                _txtELgAmtDonationD = value;
                if (_txtELgAmtDonationD != null)
                {
                    _txtELgAmtDonationD.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationA
        {
            get => _txtELgAmtDonationA;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged -= handler;
                }

                _txtELgAmtDonationA = value;
                if (_txtELgAmtDonationA != null)
                {
                    _txtELgAmtDonationA.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationC
        {
            get => _txtELgAmtDonationC;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationC != null)
                {
                    _txtELgAmtDonationC.TextChanged -= handler;
                }

                _txtELgAmtDonationC = value;
                if (_txtELgAmtDonationC != null)
                {
                    _txtELgAmtDonationC.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDonations
        {
            get => _txtTotalDonations;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTotalDonations = value;
        }

        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationB
        {
            get => _txtELgAmtDonationB;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtELgAmtDonationA_TextChanged;
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged -= handler;
                }

                _txtELgAmtDonationB = value;
                if (_txtELgAmtDonationB != null)
                {
                    _txtELgAmtDonationB.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAmtDonationD
        {
            get => _txtAmtDonationD;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged -= handler;
                }

                _txtAmtDonationD = value;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAmtDonationC
        {
            get => _txtAmtDonationC;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged -= handler;
                }

                _txtAmtDonationC = value;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAmtDonationA
        {
            get => _txtAmtDonationA;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged -= handler;
                }

                _txtAmtDonationA = value;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAmtDonationB
        {
            get => _txtAmtDonationB;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= handler;
                }

                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label269
        {
            get => _Label269;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label269 = value;
        }

        internal virtual FpSpread sprSch10AA
        {
            get => _sprSch10AA;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler handler = sprSch10AA_Change;
                AdvanceEventHandler handler1 = sprSch10AA_Advance;
                MouseEventHandler handler2 = sprSch10AA_MouseDown;
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Change -= handler;
                    _sprSch10AA.Advance -= handler1;
                    ((System.Windows.Forms.Control)_sprSch10AA).MouseDown -= handler2;
                }

                _sprSch10AA = value;
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Change += handler;
                    _sprSch10AA.Advance += handler1;
                    ((System.Windows.Forms.Control)_sprSch10AA).MouseDown += handler2;
                }
            }
        }

        internal virtual SheetView sprSch10AA_Sheet1
        {
            get => _sprSch10AA_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprSch10AA_Sheet1 = value;
        }

        internal virtual System.Windows.Forms.TextBox txtTotalSch10AA
        {
            get => _txtTotalSch10AA;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTotalSch10A_TextChanged;
                if (_txtTotalSch10AA != null)
                {
                    _txtTotalSch10AA.TextChanged -= handler;
                }

                _txtTotalSch10AA = value;
                if (_txtTotalSch10AA != null)
                {
                    _txtTotalSch10AA.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label267
        {
            get => _Label267;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label267 = value;
        }

        internal virtual System.Windows.Forms.Label Label70
        {
            get => _Label70;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label70 = value;
        }

        internal virtual FpSpread spr80GA
        {
            get => _spr80GA;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = spr80GA_Advance;
                MouseEventHandler handler1 = spr80GA_MouseDown;
                ChangeEventHandler handler2 = spr80GA_Change;
                EditorNotifyEventHandler handler3 = spr80GA_EditChange;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance -= handler;
                    ((System.Windows.Forms.Control)_spr80GA).MouseDown -= handler1;
                    _spr80GA.Change -= handler2;
                    _spr80GA.EditChange -= handler3;
                }

                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += handler;
                    ((System.Windows.Forms.Control)_spr80GA).MouseDown += handler1;
                    _spr80GA.Change += handler2;
                    _spr80GA.EditChange += handler3;
                }
            }
        }

        internal virtual SheetView spr80GA_Sheet1
        {
            get => _spr80GA_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                SheetViewEventHandler handler = spr80GA_Sheet1_CellChanged;
                if (_spr80GA_Sheet1 != null)
                {
                    _spr80GA_Sheet1.CellChanged -= handler;
                }

                _spr80GA_Sheet1 = value;
                if (_spr80GA_Sheet1 != null)
                {
                    _spr80GA_Sheet1.CellChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label181
        {
            get => _Label181;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label181 = value;
        }

        internal virtual FpSpread spr80GD
        {
            get => _spr80GD;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = spr80GD_Advance;
                MouseEventHandler handler1 = spr80GD_MouseDown;
                ChangeEventHandler handler2 = spr80GD_Change;
                EditorNotifyEventHandler handler3 = spr80GD_EditChange;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance -= handler;
                    ((System.Windows.Forms.Control)_spr80GD).MouseDown -= handler1;
                    _spr80GD.Change -= handler2;
                    _spr80GD.EditChange -= handler3;
                }

                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += handler;
                    ((System.Windows.Forms.Control)_spr80GD).MouseDown += handler1;
                    _spr80GD.Change += handler2;
                    _spr80GD.EditChange += handler3;
                }
            }
        }

        internal virtual SheetView spr80GD_Sheet1
        {
            get => _spr80GD_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                SheetViewEventHandler handler = spr80GD_Sheet1_CellChanged;
                if (_spr80GD_Sheet1 != null)
                {
                    _spr80GD_Sheet1.CellChanged -= handler;
                }

                _spr80GD_Sheet1 = value;
                if (_spr80GD_Sheet1 != null)
                {
                    _spr80GD_Sheet1.CellChanged += handler;
                }
            }
        }

        internal virtual FpSpread spr80GC
        {
            get => _spr80GC;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = spr80GC_Advance;
                MouseEventHandler handler1 = spr80GC_MouseDown;
                ChangeEventHandler handler2 = spr80GC_Change;
                EditorNotifyEventHandler handler3 = spr80GC_EditChange;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance -= handler;
                    ((System.Windows.Forms.Control)_spr80GC).MouseDown -= handler1;
                    _spr80GC.Change -= handler2;
                    _spr80GC.EditChange -= handler3;
                }

                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += handler;
                    ((System.Windows.Forms.Control)_spr80GC).MouseDown += handler1;
                    _spr80GC.Change += handler2;
                    _spr80GC.EditChange += handler3;
                }
            }
        }
    }
}
