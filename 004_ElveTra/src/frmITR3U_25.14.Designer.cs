namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label369")]
        private global::System.Windows.Forms.Label _Label369;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label366")]
        private global::System.Windows.Forms.Label _Label366;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label234")]
        private global::System.Windows.Forms.Label _Label234;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtIncChrgAtSpecialRate")]
        private global::System.Windows.Forms.TextBox _txtIncChrgAtSpecialRate;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtWinningFromLotteries")]
        private global::System.Windows.Forms.TextBox _txtWinningFromLotteries;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label233")]
        private global::System.Windows.Forms.Label _Label233;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label232")]
        private global::System.Windows.Forms.Label _Label232;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label149")]
        private global::System.Windows.Forms.Label _Label149;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label154")]
        private global::System.Windows.Forms.Label _Label154;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80RA")]
        private global::FarPoint.Win.Spread.FpSpread _spr80RA;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80RA_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _spr80RA_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txt80RAOthMode")]
        private global::System.Windows.Forms.TextBox _txt80RAOthMode;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txt80RACash")]
        private global::System.Windows.Forms.TextBox _txt80RACash;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txt80RAEligibleDon")]
        private global::System.Windows.Forms.TextBox _txt80RAEligibleDon;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txt8RADonation")]
        private global::System.Windows.Forms.TextBox _txt8RADonation;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label235")]
        private global::System.Windows.Forms.Label _Label235;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtExemptDTAA")]
        private global::System.Windows.Forms.TextBox _txtExemptDTAA;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprEmtDTAA")]
        private global::FarPoint.Win.Spread.FpSpread _sprEmtDTAA;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprEmtDTAA_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprEmtDTAA_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label236")]
        private global::System.Windows.Forms.Label _Label236;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprEIagri")]
        private global::FarPoint.Win.Spread.FpSpread _sprEIagri;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprEIagri_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprEIagri_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label188")]
        private global::System.Windows.Forms.Label _Label188;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtExemptPass")]
        private global::System.Windows.Forms.TextBox _txtExemptPass;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label296")]
        private global::System.Windows.Forms.Label _Label296;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label349")]
        private global::System.Windows.Forms.Label _Label349;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label306")]
        private global::System.Windows.Forms.Label _Label306;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label297")]
        private global::System.Windows.Forms.Label _Label297;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA4")]
        private global::FarPoint.Win.Spread.FpSpread _sprSchITR2FA4;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA4_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprSchITR2FA4_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA3")]
        private global::FarPoint.Win.Spread.FpSpread _sprSchITR2FA3;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA3_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA2")]
        private global::FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA2_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage29")]
        private global::System.Windows.Forms.TabPage _TabPage29;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprManuAc")]
        private global::FarPoint.Win.Spread.FpSpread _sprManuAc;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprManuAc_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprManuAc_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTrading")]
        private global::FarPoint.Win.Spread.FpSpread _sprTrading;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTrading_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprTrading_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCGLand")]
        private global::FarPoint.Win.Spread.FpSpread _sprSTCGLand;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCGLand_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprLTCGLand")]
        private global::FarPoint.Win.Spread.FpSpread _sprLTCGLand;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprLTCGLand_Sheet1")]
        private global::FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("grbITRDetails")]
        private global::System.Windows.Forms.GroupBox _grbITRDetails;

        internal virtual global::System.Windows.Forms.Label Label369
        {
            get
            {
                return _Label369;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label369 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label366
        {
            get
            {
                return _Label366;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label366 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label234
        {
            get
            {
                return _Label234;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label234 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtIncChrgAtSpecialRate
        {
            get
            {
                return _txtIncChrgAtSpecialRate;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtWinningFromLotteries_TextChanged;
                global::System.Windows.Forms.TextBox tex = _txtIncChrgAtSpecialRate;
                if (tex != null)
                {
                    tex.TextChanged -= obj;
                }

                _txtIncChrgAtSpecialRate = value;
                tex = _txtIncChrgAtSpecialRate;
                if (tex != null)
                {
                    tex.TextChanged += obj;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtWinningFromLotteries
        {
            get
            {
                return _txtWinningFromLotteries;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtWinningFromLotteries_TextChanged;
                global::System.Windows.Forms.TextBox tex = _txtWinningFromLotteries;
                if (tex != null)
                {
                    tex.TextChanged -= obj;
                }

                _txtWinningFromLotteries = value;
                tex = _txtWinningFromLotteries;
                if (tex != null)
                {
                    tex.TextChanged += obj;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label233
        {
            get
            {
                return _Label233;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label233 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label232
        {
            get
            {
                return _Label232;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label232 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label149
        {
            get
            {
                return _Label149;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label149 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label154
        {
            get
            {
                return _Label154;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label154 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80RA
        {
            get
            {
                return _spr80RA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler obj = spr80RA_Advance;
                global::System.Windows.Forms.MouseEventHandler obj1 = spr80RA_MouseDown;
                global::FarPoint.Win.Spread.ChangeEventHandler obj2 = spr80RA_Change;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler obj3 = spr80RA_EditChange;
                global::System.EventHandler obj4 = spr80RA_Enter;
                global::System.EventHandler obj5 = spr80RA_Leave;
                global::FarPoint.Win.Spread.FpSpread fpSpread = _spr80RA;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= obj;
                    fpSpread.MouseDown -= obj1;
                    fpSpread.Change -= obj2;
                    fpSpread.EditChange -= obj3;
                    fpSpread.Enter -= obj4;
                    fpSpread.Leave -= obj5;
                }

                _spr80RA = value;
                fpSpread = _spr80RA;
                if (fpSpread != null)
                {
                    fpSpread.Advance += obj;
                    fpSpread.MouseDown += obj1;
                    fpSpread.Change += obj2;
                    fpSpread.EditChange += obj3;
                    fpSpread.Enter += obj4;
                    fpSpread.Leave += obj5;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView spr80RA_Sheet1
        {
            get
            {
                return _spr80RA_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80RA_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80RAOthMode
        {
            get
            {
                return _txt80RAOthMode;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80RAOthMode = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80RACash
        {
            get
            {
                return _txt80RACash;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80RACash = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80RAEligibleDon
        {
            get
            {
                return _txt80RAEligibleDon;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80RAEligibleDon = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt8RADonation
        {
            get
            {
                return _txt8RADonation;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt8RADonation = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label235
        {
            get
            {
                return _Label235;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label235 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtExemptDTAA
        {
            get
            {
                return _txtExemptDTAA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtOtherExemptIncome_TextChanged;
                global::System.Windows.Forms.TextBox tex = _txtExemptDTAA;
                if (tex != null)
                {
                    tex.TextChanged -= obj;
                }

                _txtExemptDTAA = value;
                tex = _txtExemptDTAA;
                if (tex != null)
                {
                    tex.TextChanged += obj;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprEmtDTAA
        {
            get
            {
                return _sprEmtDTAA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler obj = sprEmtDTAA_Change;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler obj1 = sprEmtDTAA_ComboCloseUp;
                global::FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprEmtDTAA_Advance;
                global::System.EventHandler obj3 = sprEmtDTAA_Enter;
                global::System.EventHandler obj4 = sprEmtDTAA_Leave;
                global::System.Windows.Forms.MouseEventHandler obj5 = sprEmtDTAA_MouseDown;
                global::FarPoint.Win.Spread.FpSpread fpSpread = _sprEmtDTAA;
                if (fpSpread != null)
                {
                    fpSpread.Change -= obj;
                    fpSpread.ComboCloseUp -= obj1;
                    fpSpread.Advance -= obj2;
                    fpSpread.Enter -= obj3;
                    fpSpread.Leave -= obj4;
                    fpSpread.MouseDown -= obj5;
                }

                _sprEmtDTAA = value;
                fpSpread = _sprEmtDTAA;
                if (fpSpread != null)
                {
                    fpSpread.Change += obj;
                    fpSpread.ComboCloseUp += obj1;
                    fpSpread.Advance += obj2;
                    fpSpread.Enter += obj3;
                    fpSpread.Leave += obj4;
                    fpSpread.MouseDown += obj5;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
        {
            get
            {
                return _sprEmtDTAA_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprEmtDTAA_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label236
        {
            get
            {
                return _Label236;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label236 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprEIagri
        {
            get
            {
                return _sprEIagri;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler obj = sprEIagri_Advance;
                global::System.EventHandler obj1 = sprEIagri_Enter;
                global::System.EventHandler obj2 = sprEIagri_Leave;
                global::System.Windows.Forms.MouseEventHandler obj3 = sprEIagri_MouseDown;
                global::FarPoint.Win.Spread.FpSpread fpSpread = _sprEIagri;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= obj;
                    fpSpread.Enter -= obj1;
                    fpSpread.Leave -= obj2;
                    fpSpread.MouseDown -= obj3;
                }

                _sprEIagri = value;
                fpSpread = _sprEIagri;
                if (fpSpread != null)
                {
                    fpSpread.Advance += obj;
                    fpSpread.Enter += obj1;
                    fpSpread.Leave += obj2;
                    fpSpread.MouseDown += obj3;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
        {
            get
            {
                return _sprEIagri_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprEIagri_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label188
        {
            get
            {
                return _Label188;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label188 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtExemptPass
        {
            get
            {
                return _txtExemptPass;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtOtherExemptIncome_TextChanged;
                global::System.Windows.Forms.TextBox tex = _txtExemptPass;
                if (tex != null)
                {
                    tex.TextChanged -= obj;
                }

                _txtExemptPass = value;
                tex = _txtExemptPass;
                if (tex != null)
                {
                    tex.TextChanged += obj;
                }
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

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA4
        {
            get
            {
                return _sprSchITR2FA4;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler obj = sprSchITR2FA4_ComboCloseUp;
                global::System.Windows.Forms.MouseEventHandler obj1 = sprSchITR2FA4_MouseDown;
                global::System.EventHandler obj2 = sprSchITR2FA4_Enter;
                global::System.EventHandler obj3 = sprSchITR2FA4_Leave;
                global::FarPoint.Win.Spread.FpSpread fpSpread = _sprSchITR2FA4;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= obj;
                    fpSpread.MouseDown -= obj1;
                    fpSpread.Enter -= obj2;
                    fpSpread.Leave -= obj3;
                }

                _sprSchITR2FA4 = value;
                fpSpread = _sprSchITR2FA4;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += obj;
                    fpSpread.MouseDown += obj1;
                    fpSpread.Enter += obj2;
                    fpSpread.Leave += obj3;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
        {
            get
            {
                return _sprSchITR2FA4_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA4_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA3
        {
            get
            {
                return _sprSchITR2FA3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler obj = sprSchITR2FA3_ComboCloseUp;
                global::System.Windows.Forms.MouseEventHandler obj1 = sprSchITR2FA3_MouseDown;
                global::System.EventHandler obj2 = sprSchITR2FA3_Enter;
                global::System.EventHandler obj3 = sprSchITR2FA3_Leave;
                global::FarPoint.Win.Spread.FpSpread fpSpread = _sprSchITR2FA3;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= obj;
                    fpSpread.MouseDown -= obj1;
                    fpSpread.Enter -= obj2;
                    fpSpread.Leave -= obj3;
                }

                _sprSchITR2FA3 = value;
                fpSpread = _sprSchITR2FA3;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += obj;
                    fpSpread.MouseDown += obj1;
                    fpSpread.Enter += obj2;
                    fpSpread.Leave += obj3;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
        {
            get
            {
                return _sprSchITR2FA3_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA3_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA2
        {
            get
            {
                return _sprSchITR2FA2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler obj = sprSchITR2FA2_ComboCloseUp;
                global::System.Windows.Forms.MouseEventHandler obj1 = sprSchITR2FA2_MouseDown;
                global::System.EventHandler obj2 = sprSchITR2FA2_Enter;
                global::System.EventHandler obj3 = sprSchITR2FA2_Leave;
                global::FarPoint.Win.Spread.FpSpread fpSpread = _sprSchITR2FA2;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= obj;
                    fpSpread.MouseDown -= obj1;
                    fpSpread.Enter -= obj2;
                    fpSpread.Leave -= obj3;
                }

                _sprSchITR2FA2 = value;
                fpSpread = _sprSchITR2FA2;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += obj;
                    fpSpread.MouseDown += obj1;
                    fpSpread.Enter += obj2;
                    fpSpread.Leave += obj3;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
        {
            get
            {
                return _sprSchITR2FA2_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA2_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage29
        {
            get
            {
                return _TabPage29;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage29 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprManuAc
        {
            get
            {
                return _sprManuAc;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler obj = sprManu_Ac_Ind_Change;
                global::FarPoint.Win.Spread.FpSpread fpSpread = _sprManuAc;
                if (fpSpread != null)
                {
                    fpSpread.Change -= obj;
                }

                _sprManuAc = value;
                fpSpread = _sprManuAc;
                if (fpSpread != null)
                {
                    fpSpread.Change += obj;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
        {
            get
            {
                return _sprManuAc_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprManuAc_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprTrading
        {
            get
            {
                return _sprTrading;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler obj = sprTrading_Change;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler obj1 = sprTrading_ButtonClicked;
                global::FarPoint.Win.Spread.FpSpread fpSpread = _sprTrading;
                if (fpSpread != null)
                {
                    fpSpread.Change -= obj;
                    fpSpread.ButtonClicked -= obj1;
                }

                _sprTrading = value;
                fpSpread = _sprTrading;
                if (fpSpread != null)
                {
                    fpSpread.Change += obj;
                    fpSpread.ButtonClicked += obj1;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprTrading_Sheet1
        {
            get
            {
                return _sprTrading_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTrading_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSTCGLand
        {
            get
            {
                return _sprSTCGLand;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler obj = sprSTCGLand_ButtonClicked;
                global::FarPoint.Win.Spread.ChangeEventHandler obj1 = sprSTCGLand_Change;
                global::FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprSTCGLand_Advance;
                global::FarPoint.Win.Spread.FpSpread fpSpread = _sprSTCGLand;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked -= obj;
                    fpSpread.Change -= obj1;
                    fpSpread.Advance -= obj2;
                }

                _sprSTCGLand = value;
                fpSpread = _sprSTCGLand;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked += obj;
                    fpSpread.Change += obj1;
                    fpSpread.Advance += obj2;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
        {
            get
            {
                return _sprSTCGLand_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCGLand_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprLTCGLand
        {
            get
            {
                return _sprLTCGLand;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler obj = sprLTCGLand_ButtonClicked;
                global::FarPoint.Win.Spread.ChangeEventHandler obj1 = sprLTCGLand_Change;
                global::FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprLTCGLand_Advance;
                global::FarPoint.Win.Spread.FpSpread fpSpread = _sprLTCGLand;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked -= obj;
                    fpSpread.Change -= obj1;
                    fpSpread.Advance -= obj2;
                }

                _sprLTCGLand = value;
                fpSpread = _sprLTCGLand;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked += obj;
                    fpSpread.Change += obj1;
                    fpSpread.Advance += obj2;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
        {
            get
            {
                return _sprLTCGLand_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGLand_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.GroupBox grbITRDetails
        {
            get
            {
                return _grbITRDetails;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbITRDetails = value;
            }
        }
    }
}
