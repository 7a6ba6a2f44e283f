namespace ElveTra
{
    public partial class frmITR5U_25
    {
        internal virtual global::System.Windows.Forms.Label Label408
        {
            get
            {
                return _Label408;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label408 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label409
        {
            get
            {
                return _Label409;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label409 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label410
        {
            get
            {
                return _Label410;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label410 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtOthDonationA
        {
            get
            {
                return _txtOthDonationA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtOthDonationa_TextChanged;
                global::System.Windows.Forms.TextBox txtOthDonationA = _txtOthDonationA;
                if (txtOthDonationA != null)
                {
                    txtOthDonationA.TextChanged -= value2;
                }

                _txtOthDonationA = value;
                txtOthDonationA = _txtOthDonationA;
                if (txtOthDonationA != null)
                {
                    txtOthDonationA.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCashDonationA
        {
            get
            {
                return _txtCashDonationA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtCashDonationA_TextChanged;
                global::System.Windows.Forms.TextBox txtCashDonationA = _txtCashDonationA;
                if (txtCashDonationA != null)
                {
                    txtCashDonationA.TextChanged -= value2;
                }

                _txtCashDonationA = value;
                txtCashDonationA = _txtCashDonationA;
                if (txtCashDonationA != null)
                {
                    txtCashDonationA.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationA
        {
            get
            {
                return _txtELgAmtDonationA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtELgAmtDonationa_TextChanged;
                global::System.Windows.Forms.TextBox txtELgAmtDonationA = _txtELgAmtDonationA;
                if (txtELgAmtDonationA != null)
                {
                    txtELgAmtDonationA.TextChanged -= value2;
                }

                _txtELgAmtDonationA = value;
                txtELgAmtDonationA = _txtELgAmtDonationA;
                if (txtELgAmtDonationA != null)
                {
                    txtELgAmtDonationA.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtDonationA
        {
            get
            {
                return _txtAmtDonationA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtAmtDonationa_TextChanged;
                global::System.Windows.Forms.TextBox txtAmtDonationA = _txtAmtDonationA;
                if (txtAmtDonationA != null)
                {
                    txtAmtDonationA.TextChanged -= value2;
                }

                _txtAmtDonationA = value;
                txtAmtDonationA = _txtAmtDonationA;
                if (txtAmtDonationA != null)
                {
                    txtAmtDonationA.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCashDonationB
        {
            get
            {
                return _txtCashDonationB;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtCashDonationA_TextChanged;
                global::System.Windows.Forms.TextBox txtCashDonationB = _txtCashDonationB;
                if (txtCashDonationB != null)
                {
                    txtCashDonationB.TextChanged -= value2;
                }

                _txtCashDonationB = value;
                txtCashDonationB = _txtCashDonationB;
                if (txtCashDonationB != null)
                {
                    txtCashDonationB.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtOthDonationB
        {
            get
            {
                return _txtOthDonationB;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtOthDonationa_TextChanged;
                global::System.Windows.Forms.TextBox txtOthDonationB = _txtOthDonationB;
                if (txtOthDonationB != null)
                {
                    txtOthDonationB.TextChanged -= value2;
                }

                _txtOthDonationB = value;
                txtOthDonationB = _txtOthDonationB;
                if (txtOthDonationB != null)
                {
                    txtOthDonationB.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationB
        {
            get
            {
                return _txtELgAmtDonationB;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtELgAmtDonationa_TextChanged;
                global::System.Windows.Forms.TextBox txtELgAmtDonationB = _txtELgAmtDonationB;
                if (txtELgAmtDonationB != null)
                {
                    txtELgAmtDonationB.TextChanged -= value2;
                }

                _txtELgAmtDonationB = value;
                txtELgAmtDonationB = _txtELgAmtDonationB;
                if (txtELgAmtDonationB != null)
                {
                    txtELgAmtDonationB.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtDonationB
        {
            get
            {
                return _txtAmtDonationB;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtAmtDonationa_TextChanged;
                global::System.Windows.Forms.TextBox txtAmtDonationB = _txtAmtDonationB;
                if (txtAmtDonationB != null)
                {
                    txtAmtDonationB.TextChanged -= value2;
                }

                _txtAmtDonationB = value;
                txtAmtDonationB = _txtAmtDonationB;
                if (txtAmtDonationB != null)
                {
                    txtAmtDonationB.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtOthDonationC
        {
            get
            {
                return _txtOthDonationC;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtOthDonationa_TextChanged;
                global::System.Windows.Forms.TextBox txtOthDonationC = _txtOthDonationC;
                if (txtOthDonationC != null)
                {
                    txtOthDonationC.TextChanged -= value2;
                }

                _txtOthDonationC = value;
                txtOthDonationC = _txtOthDonationC;
                if (txtOthDonationC != null)
                {
                    txtOthDonationC.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCashDonationC
        {
            get
            {
                return _txtCashDonationC;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtCashDonationA_TextChanged;
                global::System.Windows.Forms.TextBox txtCashDonationC = _txtCashDonationC;
                if (txtCashDonationC != null)
                {
                    txtCashDonationC.TextChanged -= value2;
                }

                _txtCashDonationC = value;
                txtCashDonationC = _txtCashDonationC;
                if (txtCashDonationC != null)
                {
                    txtCashDonationC.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationC
        {
            get
            {
                return _txtELgAmtDonationC;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtELgAmtDonationa_TextChanged;
                global::System.Windows.Forms.TextBox txtELgAmtDonationC = _txtELgAmtDonationC;
                if (txtELgAmtDonationC != null)
                {
                    txtELgAmtDonationC.TextChanged -= value2;
                }

                _txtELgAmtDonationC = value;
                txtELgAmtDonationC = _txtELgAmtDonationC;
                if (txtELgAmtDonationC != null)
                {
                    txtELgAmtDonationC.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtDonationC
        {
            get
            {
                return _txtAmtDonationC;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtAmtDonationa_TextChanged;
                global::System.Windows.Forms.TextBox txtAmtDonationC = _txtAmtDonationC;
                if (txtAmtDonationC != null)
                {
                    txtAmtDonationC.TextChanged -= value2;
                }

                _txtAmtDonationC = value;
                txtAmtDonationC = _txtAmtDonationC;
                if (txtAmtDonationC != null)
                {
                    txtAmtDonationC.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalOthDonat80G
        {
            get
            {
                return _txtTotalOthDonat80G;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalOthDonat80G = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalCashDonat80G
        {
            get
            {
                return _txtTotalCashDonat80G;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalCashDonat80G = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtOthDonationD
        {
            get
            {
                return _txtOthDonationD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtOthDonationa_TextChanged;
                global::System.Windows.Forms.TextBox txtOthDonationD = _txtOthDonationD;
                if (txtOthDonationD != null)
                {
                    txtOthDonationD.TextChanged -= value2;
                }

                _txtOthDonationD = value;
                txtOthDonationD = _txtOthDonationD;
                if (txtOthDonationD != null)
                {
                    txtOthDonationD.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCashDonationd
        {
            get
            {
                return _txtCashDonationd;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtCashDonationA_TextChanged;
                global::System.Windows.Forms.TextBox txtCashDonationd = _txtCashDonationd;
                if (txtCashDonationd != null)
                {
                    txtCashDonationd.TextChanged -= value2;
                }

                _txtCashDonationd = value;
                txtCashDonationd = _txtCashDonationd;
                if (txtCashDonationd != null)
                {
                    txtCashDonationd.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalElgDonation
        {
            get
            {
                return _txtTotalElgDonation;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalElgDonation = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtELgAmtDonationD
        {
            get
            {
                return _txtELgAmtDonationD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtELgAmtDonationa_TextChanged;
                global::System.Windows.Forms.TextBox txtELgAmtDonationD = _txtELgAmtDonationD;
                if (txtELgAmtDonationD != null)
                {
                    txtELgAmtDonationD.TextChanged -= value2;
                }

                _txtELgAmtDonationD = value;
                txtELgAmtDonationD = _txtELgAmtDonationD;
                if (txtELgAmtDonationD != null)
                {
                    txtELgAmtDonationD.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalDonations
        {
            get
            {
                return _txtTotalDonations;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDonations = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtDonationD
        {
            get
            {
                return _txtAmtDonationD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtAmtDonationa_TextChanged;
                global::System.Windows.Forms.TextBox txtAmtDonationD = _txtAmtDonationD;
                if (txtAmtDonationD != null)
                {
                    txtAmtDonationD.TextChanged -= value2;
                }

                _txtAmtDonationD = value;
                txtAmtDonationD = _txtAmtDonationD;
                if (txtAmtDonationD != null)
                {
                    txtAmtDonationD.TextChanged += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label185
        {
            get
            {
                return _Label185;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label185 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80GGAOthMode
        {
            get
            {
                return _txt80GGAOthMode;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGAOthMode = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80GGACash
        {
            get
            {
                return _txt80GGACash;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGACash = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80GGAEligibleDon
        {
            get
            {
                return _txt80GGAEligibleDon;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGAEligibleDon = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txt80GGADonation
        {
            get
            {
                return _txt80GGADonation;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGADonation = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label411
        {
            get
            {
                return _Label411;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label411 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr80GGA
        {
            get
            {
                return _spr80GGA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.Windows.Forms.MouseEventHandler value2 = spr80GGA_MouseDown;
                global::FarPoint.Win.Spread.AdvanceEventHandler value3 = spr80GGA_Advance;
                global::FarPoint.Win.Spread.ChangeEventHandler value4 = spr80GGA_Change;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value5 = spr80GGA_EditChange;
                global::System.EventHandler value6 = spr80GGA_Enter;
                global::System.EventHandler value7 = spr80GGA_Leave;
                global::FarPoint.Win.Spread.FpSpread spr80GGA = _spr80GGA;
                if (spr80GGA != null)
                {
                    ((global::System.Windows.Forms.Control)spr80GGA).MouseDown -= value2;
                    spr80GGA.Advance -= value3;
                    spr80GGA.Change -= value4;
                    spr80GGA.EditChange -= value5;
                    ((global::System.Windows.Forms.Control)spr80GGA).Enter -= value6;
                    ((global::System.Windows.Forms.Control)spr80GGA).Leave -= value7;
                }

                _spr80GGA = value;
                spr80GGA = _spr80GGA;
                if (spr80GGA != null)
                {
                    ((global::System.Windows.Forms.Control)spr80GGA).MouseDown += value2;
                    spr80GGA.Advance += value3;
                    spr80GGA.Change += value4;
                    spr80GGA.EditChange += value5;
                    ((global::System.Windows.Forms.Control)spr80GGA).Enter += value6;
                    ((global::System.Windows.Forms.Control)spr80GGA).Leave += value7;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
        {
            get
            {
                return _spr80GGA_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGA_Sheet1 = value;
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
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = spr80RA_Change;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = spr80RA_EditChange;
                global::System.Windows.Forms.MouseEventHandler value4 = spr80RA_MouseDown;
                global::FarPoint.Win.Spread.AdvanceEventHandler value5 = spr80RA_Advance;
                global::System.EventHandler value6 = spr80RA_Enter;
                global::System.EventHandler value7 = spr80RA_Leave;
                global::FarPoint.Win.Spread.FpSpread spr80RA = _spr80RA;
                if (spr80RA != null)
                {
                    spr80RA.Change -= value2;
                    spr80RA.EditChange -= value3;
                    ((global::System.Windows.Forms.Control)spr80RA).MouseDown -= value4;
                    spr80RA.Advance -= value5;
                    ((global::System.Windows.Forms.Control)spr80RA).Enter -= value6;
                    ((global::System.Windows.Forms.Control)spr80RA).Leave -= value7;
                }

                _spr80RA = value;
                spr80RA = _spr80RA;
                if (spr80RA != null)
                {
                    spr80RA.Change += value2;
                    spr80RA.EditChange += value3;
                    ((global::System.Windows.Forms.Control)spr80RA).MouseDown += value4;
                    spr80RA.Advance += value5;
                    ((global::System.Windows.Forms.Control)spr80RA).Enter += value6;
                    ((global::System.Windows.Forms.Control)spr80RA).Leave += value7;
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

        internal virtual global::System.Windows.Forms.TextBox txt80RADonation
        {
            get
            {
                return _txt80RADonation;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80RADonation = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label412
        {
            get
            {
                return _Label412;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label412 = value;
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
                global::System.EventHandler value2 = sprEIagri_Enter;
                global::System.EventHandler value3 = sprEIagri6A_Leave;
                global::System.Windows.Forms.MouseEventHandler value4 = sprEIagri_MouseDown;
                global::FarPoint.Win.Spread.AdvanceEventHandler value5 = sprEIagri_Advance;
                global::FarPoint.Win.Spread.FpSpread sprEIagri = _sprEIagri;
                if (sprEIagri != null)
                {
                    ((global::System.Windows.Forms.Control)sprEIagri).Enter -= value2;
                    ((global::System.Windows.Forms.Control)sprEIagri).Leave -= value3;
                    ((global::System.Windows.Forms.Control)sprEIagri).MouseDown -= value4;
                    sprEIagri.Advance -= value5;
                }

                _sprEIagri = value;
                sprEIagri = _sprEIagri;
                if (sprEIagri != null)
                {
                    ((global::System.Windows.Forms.Control)sprEIagri).Enter += value2;
                    ((global::System.Windows.Forms.Control)sprEIagri).Leave += value3;
                    ((global::System.Windows.Forms.Control)sprEIagri).MouseDown += value4;
                    sprEIagri.Advance += value5;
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

        internal virtual global::System.Windows.Forms.TextBox txtExemptDTAA
        {
            get
            {
                return _txtExemptDTAA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler value2 = txtGrossAgri_TextChanged;
                global::System.Windows.Forms.TextBox txtExemptDTAA = _txtExemptDTAA;
                if (txtExemptDTAA != null)
                {
                    txtExemptDTAA.TextChanged -= value2;
                }

                _txtExemptDTAA = value;
                txtExemptDTAA = _txtExemptDTAA;
                if (txtExemptDTAA != null)
                {
                    txtExemptDTAA.TextChanged += value2;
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
                global::FarPoint.Win.Spread.ChangeEventHandler value2 = sprEmtDTAA_Change;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprEmtDTAA_ComboCloseUp;
                global::System.Windows.Forms.MouseEventHandler value4 = sprEmtDTAA_MouseDown;
                global::FarPoint.Win.Spread.AdvanceEventHandler value5 = sprEmtDTAA_Advance;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler value6 = sprEmtDTAA_EditChange;
                global::FarPoint.Win.Spread.FpSpread sprEmtDTAA = _sprEmtDTAA;
                if (sprEmtDTAA != null)
                {
                    sprEmtDTAA.Change -= value2;
                    sprEmtDTAA.ComboCloseUp -= value3;
                    ((global::System.Windows.Forms.Control)sprEmtDTAA).MouseDown -= value4;
                    sprEmtDTAA.Advance -= value5;
                    sprEmtDTAA.EditChange -= value6;
                }

                _sprEmtDTAA = value;
                sprEmtDTAA = _sprEmtDTAA;
                if (sprEmtDTAA != null)
                {
                    sprEmtDTAA.Change += value2;
                    sprEmtDTAA.ComboCloseUp += value3;
                    ((global::System.Windows.Forms.Control)sprEmtDTAA).MouseDown += value4;
                    sprEmtDTAA.Advance += value5;
                    sprEmtDTAA.EditChange += value6;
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

        internal virtual global::System.Windows.Forms.Label Label413
        {
            get
            {
                return _Label413;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label413 = value;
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
                global::System.EventHandler value2 = txtGrossAgri_TextChanged;
                global::System.Windows.Forms.TextBox txtExemptPass = _txtExemptPass;
                if (txtExemptPass != null)
                {
                    txtExemptPass.TextChanged -= value2;
                }

                _txtExemptPass = value;
                txtExemptPass = _txtExemptPass;
                if (txtExemptPass != null)
                {
                    txtExemptPass.TextChanged += value2;
                }
            }
        }
    }
}
