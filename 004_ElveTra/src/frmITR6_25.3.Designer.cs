using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        private FarPoint.Win.Spread.FpSpread _sprSch10AA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSch10AA
        {
            get
            {
                return _sprSch10AA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprSch10AA = _sprSch10AA;
                if (withEventsField__sprSch10AA != null)
                {
                    withEventsField__sprSch10AA.Advance -= sprSch10AA_Advance;
                    withEventsField__sprSch10AA.Change -= sprSch10AA_Change;
                    withEventsField__sprSch10AA.MouseDown -= sprSch10AA_MouseDown;
                }

                _sprSch10AA = value;
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Advance += sprSch10AA_Advance;
                    _sprSch10AA.Change += sprSch10AA_Change;
                    _sprSch10AA.MouseDown += sprSch10AA_MouseDown;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSch10AA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSch10AA_Sheet1
        {
            get
            {
                return _sprSch10AA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch10AA_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprBfCfLosses;

        internal virtual FarPoint.Win.Spread.FpSpread sprBfCfLosses
        {
            get
            {
                return _sprBfCfLosses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprBfCfLosses = _sprBfCfLosses;
                if (withEventsField__sprBfCfLosses != null)
                {
                    withEventsField__sprBfCfLosses.Change -= sprBfCfLosses_Change;
                }

                _sprBfCfLosses = value;
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change += sprBfCfLosses_Change;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBfCfLosses_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet1
        {
            get
            {
                return _sprBfCfLosses_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBfCfLosses_Sheet1 = value;
            }
        }

        private Label _Label267;

        internal virtual Label Label267
        {
            get
            {
                return _Label267;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label267 = value;
            }
        }

        private Label _Label173;

        internal virtual Label Label173
        {
            get
            {
                return _Label173;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label173 = value;
            }
        }

        private Label _Label265;

        internal virtual Label Label265
        {
            get
            {
                return _Label265;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label265 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchUD;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchUD
        {
            get
            {
                return _sprSchUD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprSchUD = _sprSchUD;
                if (withEventsField__sprSchUD != null)
                {
                    withEventsField__sprSchUD.Advance -= sprSchUD_Advance;
                    withEventsField__sprSchUD.Change -= sprSchUD_Change;
                    withEventsField__sprSchUD.MouseDown -= sprSchUD_MouseDown;
                }

                _sprSchUD = value;
                if (_sprSchUD != null)
                {
                    _sprSchUD.Advance += sprSchUD_Advance;
                    _sprSchUD.Change += sprSchUD_Change;
                    _sprSchUD.MouseDown += sprSchUD_MouseDown;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchUD_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchUD_Sheet1
        {
            get
            {
                return _sprSchUD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchUD_Sheet1 = value;
            }
        }

        private TabPage _TabPage10;

        internal virtual TabPage TabPage10
        {
            get
            {
                return _TabPage10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage10 = value;
            }
        }

        private Label _Label70;

        internal virtual Label Label70
        {
            get
            {
                return _Label70;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GA;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__spr80GA = _spr80GA;
                if (withEventsField__spr80GA != null)
                {
                    withEventsField__spr80GA.Advance -= spr80GA_Advance;
                    withEventsField__spr80GA.Change -= spr80GA_Change;
                    withEventsField__spr80GA.MouseDown -= spr80GA_MouseDown;
                    withEventsField__spr80GA.Leave -= spr80GA_Leave;
                    withEventsField__spr80GA.Enter -= spr80GA_Enter;
                }

                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += spr80GA_Advance;
                    _spr80GA.Change += spr80GA_Change;
                    _spr80GA.MouseDown += spr80GA_MouseDown;
                    _spr80GA.Leave += spr80GA_Leave;
                    _spr80GA.Enter += spr80GA_Enter;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GA_Sheet1
        {
            get
            {
                return _spr80GA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GA_Sheet1 = value;
            }
        }

        private Label _Label181;

        internal virtual Label Label181
        {
            get
            {
                return _Label181;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label181 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GD;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__spr80GD = _spr80GD;
                if (withEventsField__spr80GD != null)
                {
                    withEventsField__spr80GD.Advance -= spr80GD_Advance;
                    withEventsField__spr80GD.Change -= spr80GD_Change;
                    withEventsField__spr80GD.MouseDown -= spr80GD_MouseDown;
                    withEventsField__spr80GD.Leave -= spr80GD_Leave;
                    withEventsField__spr80GD.Enter -= spr80GD_Enter;
                }

                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += spr80GD_Advance;
                    _spr80GD.Change += spr80GD_Change;
                    _spr80GD.MouseDown += spr80GD_MouseDown;
                    _spr80GD.Leave += spr80GD_Leave;
                    _spr80GD.Enter += spr80GD_Enter;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GD_Sheet1
        {
            get
            {
                return _spr80GD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GD_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GC;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GC
        {
            get
            {
                return _spr80GC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__spr80GC = _spr80GC;
                if (withEventsField__spr80GC != null)
                {
                    withEventsField__spr80GC.Advance -= spr80GC_Advance;
                    withEventsField__spr80GC.Change -= spr80GC_Change;
                    withEventsField__spr80GC.MouseDown -= spr80GC_MouseDown;
                    withEventsField__spr80GC.Leave -= spr80GC_Leave;
                    withEventsField__spr80GC.Enter -= spr80GC_Enter;
                }

                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += spr80GC_Advance;
                    _spr80GC.Change += spr80GC_Change;
                    _spr80GC.MouseDown += spr80GC_MouseDown;
                    _spr80GC.Leave += spr80GC_Leave;
                    _spr80GC.Enter += spr80GC_Enter;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GC_Sheet1
        {
            get
            {
                return _spr80GC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GC_Sheet1 = value;
            }
        }

        private Label _Label185;

        internal virtual Label Label185
        {
            get
            {
                return _Label185;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label185 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _spr80GB;

        internal virtual FarPoint.Win.Spread.FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__spr80GB = _spr80GB;
                if (withEventsField__spr80GB != null)
                {
                    withEventsField__spr80GB.Advance -= spr80GB_Advance;
                    withEventsField__spr80GB.Change -= spr80GB_Change;
                    withEventsField__spr80GB.MouseDown -= spr80GB_MouseDown;
                    withEventsField__spr80GB.Leave -= spr80GB_Leave;
                    withEventsField__spr80GB.Enter -= spr80GB_Enter;
                }

                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance += spr80GB_Advance;
                    _spr80GB.Change += spr80GB_Change;
                    _spr80GB.MouseDown += spr80GB_MouseDown;
                    _spr80GB.Leave += spr80GB_Leave;
                    _spr80GB.Enter += spr80GB_Enter;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr80GB_Sheet1
        {
            get
            {
                return _spr80GB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GB_Sheet1 = value;
            }
        }

        private Label _Label184;

        internal virtual Label Label184
        {
            get
            {
                return _Label184;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label184 = value;
            }
        }

        private Label _Label183;

        internal virtual Label Label183
        {
            get
            {
                return _Label183;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label183 = value;
            }
        }

        private Label _Label182;

        internal virtual Label Label182
        {
            get
            {
                return _Label182;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label182 = value;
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

        private Label _Label264;

        internal virtual Label Label264
        {
            get
            {
                return _Label264;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label264 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSch80IA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSch80IA
        {
            get
            {
                return _sprSch80IA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch80IA = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSch80IA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSch80IA_Sheet1
        {
            get
            {
                return _sprSch80IA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch80IA_Sheet1 = value;
            }
        }

        private Label _Label263;

        internal virtual Label Label263
        {
            get
            {
                return _Label263;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label263 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSch80IB;

        internal virtual FarPoint.Win.Spread.FpSpread sprSch80IB
        {
            get
            {
                return _sprSch80IB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch80IB = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSch80IB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSch80IB_Sheet1
        {
            get
            {
                return _sprSch80IB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch80IB_Sheet1 = value;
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

        private Label _Label176;

        internal virtual Label Label176
        {
            get
            {
                return _Label176;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label176 = value;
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

        private TabPage _TabPage11;

        internal virtual TabPage TabPage11
        {
            get
            {
                return _TabPage11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage11 = value;
            }
        }

        private Label _Label73;

        internal virtual Label Label73
        {
            get
            {
                return _Label73;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label73 = value;
            }
        }

        private Label _Label72;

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

        private TabPage _TabPage12;

        internal virtual TabPage TabPage12
        {
            get
            {
                return _TabPage12;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage12 = value;
            }
        }

        private TextBox _txtSellerTDS;

        internal virtual TextBox txtSellerTDS
        {
            get
            {
                return _txtSellerTDS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtSellerTDS = _txtSellerTDS;
                if (withEventsField__txtSellerTDS != null)
                {
                    withEventsField__txtSellerTDS.TextChanged -= txtSellerTDS_TextChanged;
                }

                _txtSellerTDS = value;
                if (_txtSellerTDS != null)
                {
                    _txtSellerTDS.TextChanged += txtSellerTDS_TextChanged;
                }
            }
        }

        private Label _Label277;

        internal virtual Label Label277
        {
            get
            {
                return _Label277;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label277 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprTCS;

        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprTCS = _sprTCS;
                if (withEventsField__sprTCS != null)
                {
                    withEventsField__sprTCS.Advance -= sprTCS_Advance;
                    withEventsField__sprTCS.Change -= sprTCS_Change;
                    withEventsField__sprTCS.Leave -= sprTCS_Leave;
                    withEventsField__sprTCS.Enter -= sprTCS_Enter;
                    withEventsField__sprTCS.MouseDown -= sprTCS_MouseDown;
                    withEventsField__sprTCS.ComboCloseUp -= sprTCS_ComboCloseUp;
                }

                _sprTCS = value;
                if (_sprTCS != null)
                {
                    _sprTCS.Advance += sprTCS_Advance;
                    _sprTCS.Change += sprTCS_Change;
                    _sprTCS.Leave += sprTCS_Leave;
                    _sprTCS.Enter += sprTCS_Enter;
                    _sprTCS.MouseDown += sprTCS_MouseDown;
                    _sprTCS.ComboCloseUp += sprTCS_ComboCloseUp;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }

        private TextBox _txtTotalTCS;

        internal virtual TextBox txtTotalTCS
        {
            get
            {
                return _txtTotalTCS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTotalTCS = _txtTotalTCS;
                if (withEventsField__txtTotalTCS != null)
                {
                    withEventsField__txtTotalTCS.TextChanged -= txtTotalTCS_TextChanged;
                }

                _txtTotalTCS = value;
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged += txtTotalTCS_TextChanged;
                }
            }
        }

        private Label _Label172;

        internal virtual Label Label172
        {
            get
            {
                return _Label172;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }

        private Label _Label171;

        internal virtual Label Label171
        {
            get
            {
                return _Label171;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label171 = value;
            }
        }

        private TextBox _txtTotalAdvanceTax;

        internal virtual TextBox txtTotalAdvanceTax
        {
            get
            {
                return _txtTotalAdvanceTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAdvanceTax = value;
            }
        }

        private TextBox _txtTDS16A;

        internal virtual TextBox txtTDS16A
        {
            get
            {
                return _txtTDS16A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTDS16A = _txtTDS16A;
                if (withEventsField__txtTDS16A != null)
                {
                    withEventsField__txtTDS16A.TextChanged -= txtTDS16A_TextChanged;
                }

                _txtTDS16A = value;
                if (_txtTDS16A != null)
                {
                    _txtTDS16A.TextChanged += txtTDS16A_TextChanged;
                }
            }
        }

        private Label _Label196;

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

        private Label _Label76;

        internal virtual Label Label76
        {
            get
            {
                return _Label76;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label76 = value;
            }
        }

        private Label _Label74;

        internal virtual Label Label74
        {
            get
            {
                return _Label74;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label74 = value;
            }
        }
    }
}
