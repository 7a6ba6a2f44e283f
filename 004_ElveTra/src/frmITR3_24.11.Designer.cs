namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {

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
    }
}
