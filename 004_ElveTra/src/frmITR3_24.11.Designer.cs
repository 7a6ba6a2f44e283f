namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label369")]
        private System.Windows.Forms.Label _Label369;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label366")]
        private System.Windows.Forms.Label _Label366;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label234")]
        private System.Windows.Forms.Label _Label234;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtIncChrgAtSpecialRate")]
        private System.Windows.Forms.TextBox _txtIncChrgAtSpecialRate;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtWinningFromLotteries")]
        private System.Windows.Forms.TextBox _txtWinningFromLotteries;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label233")]
        private System.Windows.Forms.Label _Label233;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label232")]
        private System.Windows.Forms.Label _Label232;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label149")]
        private System.Windows.Forms.Label _Label149;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label154")]
        private System.Windows.Forms.Label _Label154;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80RA")]
        private FarPoint.Win.Spread.FpSpread _spr80RA;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("spr80RA_Sheet1")]
        private FarPoint.Win.Spread.SheetView _spr80RA_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txt80RAOthMode")]
        private System.Windows.Forms.TextBox _txt80RAOthMode;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txt80RACash")]
        private System.Windows.Forms.TextBox _txt80RACash;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txt80RAEligibleDon")]
        private System.Windows.Forms.TextBox _txt80RAEligibleDon;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txt8RADonation")]
        private System.Windows.Forms.TextBox _txt8RADonation;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label235")]
        private System.Windows.Forms.Label _Label235;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtExemptDTAA")]
        private System.Windows.Forms.TextBox _txtExemptDTAA;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprEmtDTAA")]
        private FarPoint.Win.Spread.FpSpread _sprEmtDTAA;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprEmtDTAA_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprEmtDTAA_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label236")]
        private System.Windows.Forms.Label _Label236;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprEIagri")]
        private FarPoint.Win.Spread.FpSpread _sprEIagri;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprEIagri_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprEIagri_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label188")]
        private System.Windows.Forms.Label _Label188;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtExemptPass")]
        private System.Windows.Forms.TextBox _txtExemptPass;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label296")]
        private System.Windows.Forms.Label _Label296;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label349")]
        private System.Windows.Forms.Label _Label349;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label306")]
        private System.Windows.Forms.Label _Label306;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label297")]
        private System.Windows.Forms.Label _Label297;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA4")]
        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA4;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA4_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSchITR2FA4_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA3")]
        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA3;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA3_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA2")]
        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSchITR2FA2_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage29")]
        private System.Windows.Forms.TabPage _TabPage29;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprManuAc")]
        private FarPoint.Win.Spread.FpSpread _sprManuAc;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprManuAc_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprManuAc_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTrading")]
        private FarPoint.Win.Spread.FpSpread _sprTrading;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprTrading_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprTrading_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCGLand")]
        private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCGLand_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprLTCGLand")]
        private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprLTCGLand_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("grbITRDetails")]
        private System.Windows.Forms.GroupBox _grbITRDetails;

        internal virtual System.Windows.Forms.Label Label369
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

        internal virtual System.Windows.Forms.Label Label366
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

        internal virtual System.Windows.Forms.Label Label234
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

        internal virtual System.Windows.Forms.TextBox txtIncChrgAtSpecialRate
        {
            get
            {
                return _txtIncChrgAtSpecialRate;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtIncChrgAtSpecialRate = _txtIncChrgAtSpecialRate;
                if (withEventsField__txtIncChrgAtSpecialRate != null)
                    withEventsField__txtIncChrgAtSpecialRate.TextChanged -= txtWinningFromLotteries_TextChanged;
                _txtIncChrgAtSpecialRate = value;
                withEventsField__txtIncChrgAtSpecialRate = _txtIncChrgAtSpecialRate;
                if (withEventsField__txtIncChrgAtSpecialRate != null)
                    withEventsField__txtIncChrgAtSpecialRate.TextChanged += txtWinningFromLotteries_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtWinningFromLotteries
        {
            get
            {
                return _txtWinningFromLotteries;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtWinningFromLotteries = _txtWinningFromLotteries;
                if (withEventsField__txtWinningFromLotteries != null)
                    withEventsField__txtWinningFromLotteries.TextChanged -= txtWinningFromLotteries_TextChanged;
                _txtWinningFromLotteries = value;
                withEventsField__txtWinningFromLotteries = _txtWinningFromLotteries;
                if (withEventsField__txtWinningFromLotteries != null)
                    withEventsField__txtWinningFromLotteries.TextChanged += txtWinningFromLotteries_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label233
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

        internal virtual System.Windows.Forms.Label Label232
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

        internal virtual System.Windows.Forms.Label Label149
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

        internal virtual System.Windows.Forms.Label Label154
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

        internal virtual FarPoint.Win.Spread.FpSpread spr80RA
        {
            get
            {
                return _spr80RA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__spr80RA = _spr80RA;
                if (withEventsField__spr80RA != null)
                {
                    withEventsField__spr80RA.Advance -= spr80RA_Advance;
                    withEventsField__spr80RA.MouseDown -= spr80RA_MouseDown;
                    withEventsField__spr80RA.Change -= spr80RA_Change;
                    withEventsField__spr80RA.EditChange -= spr80RA_EditChange;
                    withEventsField__spr80RA.Enter -= spr80RA_Enter;
                    withEventsField__spr80RA.Leave -= spr80RA_Leave;
                }

                _spr80RA = value;
                withEventsField__spr80RA = _spr80RA;
                if (withEventsField__spr80RA != null)
                {
                    withEventsField__spr80RA.Advance += spr80RA_Advance;
                    withEventsField__spr80RA.MouseDown += spr80RA_MouseDown;
                    withEventsField__spr80RA.Change += spr80RA_Change;
                    withEventsField__spr80RA.EditChange += spr80RA_EditChange;
                    withEventsField__spr80RA.Enter += spr80RA_Enter;
                    withEventsField__spr80RA.Leave += spr80RA_Leave;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80RA_Sheet1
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

        internal virtual System.Windows.Forms.TextBox txt80RAOthMode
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

        internal virtual System.Windows.Forms.TextBox txt80RACash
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

        internal virtual System.Windows.Forms.TextBox txt80RAEligibleDon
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

        internal virtual System.Windows.Forms.TextBox txt8RADonation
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

        internal virtual System.Windows.Forms.Label Label235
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

        internal virtual System.Windows.Forms.TextBox txtExemptDTAA
        {
            get
            {
                return _txtExemptDTAA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtExemptDTAA = _txtExemptDTAA;
                if (withEventsField__txtExemptDTAA != null)
                    withEventsField__txtExemptDTAA.TextChanged -= txtOtherExemptIncome_TextChanged;
                _txtExemptDTAA = value;
                withEventsField__txtExemptDTAA = _txtExemptDTAA;
                if (withEventsField__txtExemptDTAA != null)
                    withEventsField__txtExemptDTAA.TextChanged += txtOtherExemptIncome_TextChanged;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA
        {
            get
            {
                return _sprEmtDTAA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprEmtDTAA = _sprEmtDTAA;
                if (withEventsField__sprEmtDTAA != null)
                {
                    withEventsField__sprEmtDTAA.Change -= sprEmtDTAA_Change;
                    withEventsField__sprEmtDTAA.ComboCloseUp -= sprEmtDTAA_ComboCloseUp;
                    withEventsField__sprEmtDTAA.Advance -= sprEmtDTAA_Advance;
                    withEventsField__sprEmtDTAA.Enter -= sprEmtDTAA_Enter;
                    withEventsField__sprEmtDTAA.Leave -= sprEmtDTAA_Leave;
                    withEventsField__sprEmtDTAA.MouseDown -= sprEmtDTAA_MouseDown;
                }

                _sprEmtDTAA = value;
                withEventsField__sprEmtDTAA = _sprEmtDTAA;
                if (withEventsField__sprEmtDTAA != null)
                {
                    withEventsField__sprEmtDTAA.Change += sprEmtDTAA_Change;
                    withEventsField__sprEmtDTAA.ComboCloseUp += sprEmtDTAA_ComboCloseUp;
                    withEventsField__sprEmtDTAA.Advance += sprEmtDTAA_Advance;
                    withEventsField__sprEmtDTAA.Enter += sprEmtDTAA_Enter;
                    withEventsField__sprEmtDTAA.Leave += sprEmtDTAA_Leave;
                    withEventsField__sprEmtDTAA.MouseDown += sprEmtDTAA_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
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

        internal virtual System.Windows.Forms.Label Label236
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

        internal virtual FarPoint.Win.Spread.FpSpread sprEIagri
        {
            get
            {
                return _sprEIagri;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprEIagri = _sprEIagri;
                if (withEventsField__sprEIagri != null)
                {
                    withEventsField__sprEIagri.Advance -= sprEIagri_Advance;
                    withEventsField__sprEIagri.Enter -= sprEIagri_Enter;
                    withEventsField__sprEIagri.Leave -= sprEIagri_Leave;
                    withEventsField__sprEIagri.MouseDown -= sprEIagri_MouseDown;
                }

                _sprEIagri = value;
                withEventsField__sprEIagri = _sprEIagri;
                if (withEventsField__sprEIagri != null)
                {
                    withEventsField__sprEIagri.Advance += sprEIagri_Advance;
                    withEventsField__sprEIagri.Enter += sprEIagri_Enter;
                    withEventsField__sprEIagri.Leave += sprEIagri_Leave;
                    withEventsField__sprEIagri.MouseDown += sprEIagri_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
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

        internal virtual System.Windows.Forms.Label Label188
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

        internal virtual System.Windows.Forms.TextBox txtExemptPass
        {
            get
            {
                return _txtExemptPass;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtExemptPass = _txtExemptPass;
                if (withEventsField__txtExemptPass != null)
                    withEventsField__txtExemptPass.TextChanged -= txtOtherExemptIncome_TextChanged;
                _txtExemptPass = value;
                withEventsField__txtExemptPass = _txtExemptPass;
                if (withEventsField__txtExemptPass != null)
                    withEventsField__txtExemptPass.TextChanged += txtOtherExemptIncome_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.Label Label296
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

        internal virtual System.Windows.Forms.Label Label349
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

        internal virtual System.Windows.Forms.Label Label306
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

        internal virtual System.Windows.Forms.Label Label297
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

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA4
        {
            get
            {
                return _sprSchITR2FA4;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprSchITR2FA4 = _sprSchITR2FA4;
                if (withEventsField__sprSchITR2FA4 != null)
                {
                    withEventsField__sprSchITR2FA4.ComboCloseUp -= sprSchITR2FA4_ComboCloseUp;
                    withEventsField__sprSchITR2FA4.MouseDown -= sprSchITR2FA4_MouseDown;
                    withEventsField__sprSchITR2FA4.Enter -= sprSchITR2FA4_Enter;
                    withEventsField__sprSchITR2FA4.Leave -= sprSchITR2FA4_Leave;
                }

                _sprSchITR2FA4 = value;
                withEventsField__sprSchITR2FA4 = _sprSchITR2FA4;
                if (withEventsField__sprSchITR2FA4 != null)
                {
                    withEventsField__sprSchITR2FA4.ComboCloseUp += sprSchITR2FA4_ComboCloseUp;
                    withEventsField__sprSchITR2FA4.MouseDown += sprSchITR2FA4_MouseDown;
                    withEventsField__sprSchITR2FA4.Enter += sprSchITR2FA4_Enter;
                    withEventsField__sprSchITR2FA4.Leave += sprSchITR2FA4_Leave;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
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

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA3
        {
            get
            {
                return _sprSchITR2FA3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprSchITR2FA3 = _sprSchITR2FA3;
                if (withEventsField__sprSchITR2FA3 != null)
                {
                    withEventsField__sprSchITR2FA3.ComboCloseUp -= sprSchITR2FA3_ComboCloseUp;
                    withEventsField__sprSchITR2FA3.MouseDown -= sprSchITR2FA3_MouseDown;
                    withEventsField__sprSchITR2FA3.Enter -= sprSchITR2FA3_Enter;
                    withEventsField__sprSchITR2FA3.Leave -= sprSchITR2FA3_Leave;
                }

                _sprSchITR2FA3 = value;
                withEventsField__sprSchITR2FA3 = _sprSchITR2FA3;
                if (withEventsField__sprSchITR2FA3 != null)
                {
                    withEventsField__sprSchITR2FA3.ComboCloseUp += sprSchITR2FA3_ComboCloseUp;
                    withEventsField__sprSchITR2FA3.MouseDown += sprSchITR2FA3_MouseDown;
                    withEventsField__sprSchITR2FA3.Enter += sprSchITR2FA3_Enter;
                    withEventsField__sprSchITR2FA3.Leave += sprSchITR2FA3_Leave;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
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

        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2
        {
            get
            {
                return _sprSchITR2FA2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprSchITR2FA2 = _sprSchITR2FA2;
                if (withEventsField__sprSchITR2FA2 != null)
                {
                    withEventsField__sprSchITR2FA2.ComboCloseUp -= sprSchITR2FA2_ComboCloseUp;
                    withEventsField__sprSchITR2FA2.MouseDown -= sprSchITR2FA2_MouseDown;
                    withEventsField__sprSchITR2FA2.Enter -= sprSchITR2FA2_Enter;
                    withEventsField__sprSchITR2FA2.Leave -= sprSchITR2FA2_Leave;
                }

                _sprSchITR2FA2 = value;
                withEventsField__sprSchITR2FA2 = _sprSchITR2FA2;
                if (withEventsField__sprSchITR2FA2 != null)
                {
                    withEventsField__sprSchITR2FA2.ComboCloseUp += sprSchITR2FA2_ComboCloseUp;
                    withEventsField__sprSchITR2FA2.MouseDown += sprSchITR2FA2_MouseDown;
                    withEventsField__sprSchITR2FA2.Enter += sprSchITR2FA2_Enter;
                    withEventsField__sprSchITR2FA2.Leave += sprSchITR2FA2_Leave;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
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

        internal virtual System.Windows.Forms.TabPage TabPage29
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

        internal virtual FarPoint.Win.Spread.FpSpread sprManuAc
        {
            get
            {
                return _sprManuAc;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprManuAc = _sprManuAc;
                if (withEventsField__sprManuAc != null)
                    withEventsField__sprManuAc.Change -= sprManu_Ac_Ind_Change;
                _sprManuAc = value;
                withEventsField__sprManuAc = _sprManuAc;
                if (withEventsField__sprManuAc != null)
                    withEventsField__sprManuAc.Change += sprManu_Ac_Ind_Change;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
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

        internal virtual FarPoint.Win.Spread.FpSpread sprTrading
        {
            get
            {
                return _sprTrading;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprTrading = _sprTrading;
                if (withEventsField__sprTrading != null)
                {
                    withEventsField__sprTrading.Change -= sprTrading_Change;
                    withEventsField__sprTrading.ButtonClicked -= sprTrading_ButtonClicked;
                }

                _sprTrading = value;
                withEventsField__sprTrading = _sprTrading;
                if (withEventsField__sprTrading != null)
                {
                    withEventsField__sprTrading.Change += sprTrading_Change;
                    withEventsField__sprTrading.ButtonClicked += sprTrading_ButtonClicked;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTrading_Sheet1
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

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
        {
            get
            {
                return _sprSTCGLand;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprSTCGLand = _sprSTCGLand;
                if (withEventsField__sprSTCGLand != null)
                {
                    withEventsField__sprSTCGLand.ButtonClicked -= sprSTCGLand_ButtonClicked;
                    withEventsField__sprSTCGLand.Change -= sprSTCGLand_Change;
                    withEventsField__sprSTCGLand.Advance -= sprSTCGLand_Advance;
                }

                _sprSTCGLand = value;
                withEventsField__sprSTCGLand = _sprSTCGLand;
                if (withEventsField__sprSTCGLand != null)
                {
                    withEventsField__sprSTCGLand.ButtonClicked += sprSTCGLand_ButtonClicked;
                    withEventsField__sprSTCGLand.Change += sprSTCGLand_Change;
                    withEventsField__sprSTCGLand.Advance += sprSTCGLand_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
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

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
        {
            get
            {
                return _sprLTCGLand;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprLTCGLand = _sprLTCGLand;
                if (withEventsField__sprLTCGLand != null)
                {
                    withEventsField__sprLTCGLand.ButtonClicked -= sprLTCGLand_ButtonClicked;
                    withEventsField__sprLTCGLand.Change -= sprLTCGLand_Change;
                    withEventsField__sprLTCGLand.Advance -= sprLTCGLand_Advance;
                }

                _sprLTCGLand = value;
                withEventsField__sprLTCGLand = _sprLTCGLand;
                if (withEventsField__sprLTCGLand != null)
                {
                    withEventsField__sprLTCGLand.ButtonClicked += sprLTCGLand_ButtonClicked;
                    withEventsField__sprLTCGLand.Change += sprLTCGLand_Change;
                    withEventsField__sprLTCGLand.Advance += sprLTCGLand_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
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

        internal virtual System.Windows.Forms.GroupBox grbITRDetails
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
