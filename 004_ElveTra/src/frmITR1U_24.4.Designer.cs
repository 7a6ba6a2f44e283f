namespace ElveTra
{
    public partial class frmITR1U_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtHPMuncipal
        {
            get
            {
                return _txtHPMuncipal;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtHPRent_TextChanged;
                var withEventsField = _txtHPMuncipal;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtHPMuncipal = value;
                withEventsField = _txtHPMuncipal;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPAnnu
        {
            get
            {
                return _txtHPAnnu;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtHPAnnu_TextChanged;
                var withEventsField = _txtHPAnnu;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtHPAnnu = value;
                withEventsField = _txtHPAnnu;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHP30
        {
            get
            {
                return _txtHP30;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtHPAnnu_TextChanged;
                var withEventsField = _txtHP30;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtHP30 = value;
                withEventsField = _txtHP30;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHpInterest
        {
            get
            {
                return _txtHpInterest;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtHPAnnu_TextChanged;
                var withEventsField = _txtHpInterest;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtHpInterest = value;
                withEventsField = _txtHpInterest;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label lblHeader
        {
            get
            {
                return _lblHeader;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblHeader = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label285
        {
            get
            {
                return _Label285;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label285 = value;
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = PicPrint_MouseEnter;
                System.EventHandler handler2 = PicPrint_Click;
                var withEventsField = _PicPrint;
                if (withEventsField != null)
                {
                    withEventsField.MouseEnter -= handler;
                    withEventsField.Click -= handler2;
                }
                _PicPrint = value;
                withEventsField = _PicPrint;
                if (withEventsField != null)
                {
                    withEventsField.MouseEnter += handler;
                    withEventsField.Click += handler2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalLieu
        {
            get
            {
                return _txtSalLieu;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtSal_TextChanged;
                var withEventsField = _txtSalLieu;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtSalLieu = value;
                withEventsField = _txtSalLieu;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label69
        {
            get
            {
                return _Label69;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label69 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler handler = sprTCS_Advance;
                FarPoint.Win.Spread.ChangeEventHandler handler2 = sprTCS_Change;
                System.Windows.Forms.MouseEventHandler handler3 = sprTCS_MouseDown;
                var withEventsField = _sprTCS;
                if (withEventsField != null)
                {
                    withEventsField.Advance -= handler;
                    withEventsField.Change -= handler2;
                    withEventsField.MouseDown -= handler3;
                }

                _sprTCS = value;
                withEventsField = _sprTCS;
                if (withEventsField != null)
                {
                    withEventsField.Advance += handler;
                    withEventsField.Change += handler2;
                    withEventsField.MouseDown += handler3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTCS
        {
            get
            {
                return _txtTotalTCS;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtTotalTCS_TextChanged;
                var withEventsField = _txtTotalTCS;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtTotalTCS = value;
                withEventsField = _txtTotalTCS;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label172
        {
            get
            {
                return _Label172;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtExemptOth
        {
            get
            {
                return _txtExemptOth;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtExemptOth = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label7
        {
            get
            {
                return _Label7;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label7 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label21
        {
            get
            {
                return _Label21;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label21 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label18
        {
            get
            {
                return _Label18;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label18 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QC
        {
            get
            {
                return _sprTDS26QC;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler handler = sprTDS26QC_Change;
                System.Windows.Forms.MouseEventHandler handler2 = sprTDS26QC_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler handler3 = sprTDS26QC_Advance;
                var withEventsField = _sprTDS26QC;
                if (withEventsField != null)
                {
                    withEventsField.Change -= handler;
                    withEventsField.MouseDown -= handler2;
                    withEventsField.Advance -= handler3;
                }

                _sprTDS26QC = value;
                withEventsField = _sprTDS26QC;
                if (withEventsField != null)
                {
                    withEventsField.Change += handler;
                    withEventsField.MouseDown += handler2;
                    withEventsField.Advance += handler3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QC_Sheet1
        {
            get
            {
                return _sprTDS26QC_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QC_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTDS26QC
        {
            get
            {
                return _txtTDS26QC;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTDS26QC = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label158
        {
            get
            {
                return _Label158;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label158 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label25
        {
            get
            {
                return _Label25;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label26
        {
            get
            {
                return _Label26;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label19
        {
            get
            {
                return _Label19;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label19 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnSaveToComputation
        {
            get
            {
                return _btnSaveToComputation;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = btnSaveToComputation_Click;
                var withEventsField = _btnSaveToComputation;
                if (withEventsField != null)
                {
                    withEventsField.Click -= handler;
                }
                _btnSaveToComputation = value;
                withEventsField = _btnSaveToComputation;
                if (withEventsField != null)
                {
                    withEventsField.Click += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label30
        {
            get
            {
                return _Label30;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label30 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label85
        {
            get
            {
                return _Label85;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label85 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label63
        {
            get
            {
                return _Label63;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label63 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSal16iiDed
        {
            get
            {
                return _txtSal16iiDed;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtSalNet_TextChanged;
                var withEventsField = _txtSal16iiDed;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtSal16iiDed = value;
                withEventsField = _txtSal16iiDed;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSal16iiiDed
        {
            get
            {
                return _txtSal16iiiDed;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtSalNet_TextChanged;
                var withEventsField = _txtSal16iiiDed;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtSal16iiiDed = value;
                withEventsField = _txtSal16iiiDed;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label95
        {
            get
            {
                return _Label95;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label95 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalNet
        {
            get
            {
                return _txtSalNet;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtSalNet_TextChanged;
                var withEventsField = _txtSalNet;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtSalNet = value;
                withEventsField = _txtSalNet;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label96
        {
            get
            {
                return _Label96;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label96 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPUnrealiseRent
        {
            get
            {
                return _txtHPUnrealiseRent;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtHPAnnu_TextChanged;
                var withEventsField = _txtHPUnrealiseRent;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtHPUnrealiseRent = value;
                withEventsField = _txtHPUnrealiseRent;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label97
        {
            get
            {
                return _Label97;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label97 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDed57iia
        {
            get
            {
                return _txtDed57iia;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtDed57iia_TextChanged;
                var withEventsField = _txtDed57iia;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtDed57iia = value;
                withEventsField = _txtDed57iia;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSalAllowance
        {
            get
            {
                return _sprSalAllowance;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler handler = sprSalAllowance_Change;
                System.EventHandler handler2 = sprSalAllowance_Enter;
                System.EventHandler handler3 = sprSalAllowance_Leave;
                System.Windows.Forms.MouseEventHandler handler4 = sprSalAllowance_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler handler5 = sprSalAllowance_Advance;
                var withEventsField = _sprSalAllowance;
                if (withEventsField != null)
                {
                    withEventsField.Change -= handler;
                    withEventsField.Enter -= handler2;
                    withEventsField.Leave -= handler3;
                    withEventsField.MouseDown -= handler4;
                    withEventsField.Advance -= handler5;
                }

                _sprSalAllowance = value;
                withEventsField = _sprSalAllowance;
                if (withEventsField != null)
                {
                    withEventsField.Change += handler;
                    withEventsField.Enter += handler2;
                    withEventsField.Leave += handler3;
                    withEventsField.MouseDown += handler4;
                    withEventsField.Advance += handler5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSalAllowance_Sheet1
        {
            get
            {
                return _sprSalAllowance_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSalAllowance_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOS
        {
            get
            {
                return _sprOS;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = sprOS_Enter;
                System.EventHandler handler2 = sprOS_Leave;
                System.Windows.Forms.MouseEventHandler handler3 = sprOS_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler handler4 = sprOS_Change;
                FarPoint.Win.Spread.AdvanceEventHandler handler5 = sprOS_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler handler6 = sprOS_ComboCloseUp;
                var withEventsField = _sprOS;
                if (withEventsField != null)
                {
                    withEventsField.Enter -= handler;
                    withEventsField.Leave -= handler2;
                    withEventsField.MouseDown -= handler3;
                    withEventsField.Change -= handler4;
                    withEventsField.Advance -= handler5;
                    withEventsField.ComboCloseUp -= handler6;
                }

                _sprOS = value;
                withEventsField = _sprOS;
                if (withEventsField != null)
                {
                    withEventsField.Enter += handler;
                    withEventsField.Leave += handler2;
                    withEventsField.MouseDown += handler3;
                    withEventsField.Change += handler4;
                    withEventsField.Advance += handler5;
                    withEventsField.ComboCloseUp += handler6;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOS_Sheet1
        {
            get
            {
                return _sprOS_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOS_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationA
        {
            get
            {
                return _txtOthDonationA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtOthDonationA_TextChanged;
                var withEventsField = _txtOthDonationA;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtOthDonationA = value;
                withEventsField = _txtOthDonationA;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationA
        {
            get
            {
                return _txtCashDonationA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtCashDonationA_TextChanged;
                var withEventsField = _txtCashDonationA;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtCashDonationA = value;
                withEventsField = _txtCashDonationA;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationB
        {
            get
            {
                return _txtCashDonationB;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtCashDonationA_TextChanged;
                var withEventsField = _txtCashDonationB;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtCashDonationB = value;
                withEventsField = _txtCashDonationB;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationB
        {
            get
            {
                return _txtOthDonationB;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtOthDonationA_TextChanged;
                var withEventsField = _txtOthDonationB;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtOthDonationB = value;
                withEventsField = _txtOthDonationB;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOthDonationC
        {
            get
            {
                return _txtOthDonationC;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtOthDonationA_TextChanged;
                var withEventsField = _txtOthDonationC;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtOthDonationC = value;
                withEventsField = _txtOthDonationC;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCashDonationC
        {
            get
            {
                return _txtCashDonationC;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtCashDonationA_TextChanged;
                var withEventsField = _txtCashDonationC;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }
                _txtCashDonationC = value;
                withEventsField = _txtCashDonationC;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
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

        internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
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
    }
}
