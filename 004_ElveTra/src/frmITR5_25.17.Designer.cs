using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txt115TD_4ii;

        internal virtual System.Windows.Forms.TextBox txt115TD_4ii
        {
            get => _txt115TD_4ii;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler1 = txt115TD_1_TextChanged;
                System.Windows.Forms.TextBox obj;
                if (_txt115TD_4ii != null)
                {
                    _txt115TD_4ii.TextChanged -= handler1;
                }

                _txt115TD_4ii = value;
                obj = _txt115TD_4ii;
                if (obj != null)
                {
                    obj.TextChanged += handler1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txt115TD_4i;

        internal virtual System.Windows.Forms.TextBox txt115TD_4i
        {
            get => _txt115TD_4i;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler1 = txt115TD_1_TextChanged;
                System.Windows.Forms.TextBox obj;
                if (_txt115TD_4i != null)
                {
                    _txt115TD_4i.TextChanged -= handler1;
                }

                _txt115TD_4i = value;
                obj = _txt115TD_4i;
                if (obj != null)
                {
                    obj.TextChanged += handler1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txt115TD_3;

        internal virtual System.Windows.Forms.TextBox txt115TD_3
        {
            get => _txt115TD_3;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_3 = value;
            }
        }

        private System.Windows.Forms.TextBox _txt115TD_2;

        internal virtual System.Windows.Forms.TextBox txt115TD_2
        {
            get => _txt115TD_2;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler1 = txt115TD_1_TextChanged;
                System.Windows.Forms.TextBox obj;
                if (_txt115TD_2 != null)
                {
                    _txt115TD_2.TextChanged -= handler1;
                }

                _txt115TD_2 = value;
                obj = _txt115TD_2;
                if (obj != null)
                {
                    obj.TextChanged += handler1;
                }
            }
        }

        private System.Windows.Forms.Label _Label524;

        internal virtual System.Windows.Forms.Label Label524
        {
            get => _Label524;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label524 = value;
            }
        }

        private System.Windows.Forms.Label _Label525;

        internal virtual System.Windows.Forms.Label Label525
        {
            get => _Label525;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label525 = value;
            }
        }

        private System.Windows.Forms.Label _Label526;

        internal virtual System.Windows.Forms.Label Label526
        {
            get => _Label526;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label526 = value;
            }
        }

        private System.Windows.Forms.Label _Label527;

        internal virtual System.Windows.Forms.Label Label527
        {
            get => _Label527;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label527 = value;
            }
        }

        private System.Windows.Forms.Label _Label528;

        internal virtual System.Windows.Forms.Label Label528
        {
            get => _Label528;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label528 = value;
            }
        }

        private System.Windows.Forms.Label _Label529;

        internal virtual System.Windows.Forms.Label Label529
        {
            get => _Label529;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label529 = value;
            }
        }

        private System.Windows.Forms.TextBox _txt115TD_1;

        internal virtual System.Windows.Forms.TextBox txt115TD_1
        {
            get => _txt115TD_1;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler1 = txt115TD_1_TextChanged;
                System.Windows.Forms.TextBox obj;
                if (_txt115TD_1 != null)
                {
                    _txt115TD_1.TextChanged -= handler1;
                }

                _txt115TD_1 = value;
                obj = _txt115TD_1;
                if (obj != null)
                {
                    obj.TextChanged += handler1;
                }
            }
        }

        private System.Windows.Forms.Label _Label530;

        internal virtual System.Windows.Forms.Label Label530
        {
            get => _Label530;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label530 = value;
            }
        }

        private System.Windows.Forms.Label _Label544;

        internal virtual System.Windows.Forms.Label Label544
        {
            get => _Label544;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label544 = value;
            }
        }

        private System.Windows.Forms.Label _Label543;

        internal virtual System.Windows.Forms.Label Label543
        {
            get => _Label543;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label543 = value;
            }
        }

        private System.Windows.Forms.Label _Label542;

        internal virtual System.Windows.Forms.Label Label542
        {
            get => _Label542;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label542 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSur1015;

        internal virtual System.Windows.Forms.TextBox txtSur1015
        {
            get => _txtSur1015;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSur1015 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTaxPay115TD;

        internal virtual System.Windows.Forms.TextBox txtTaxPay115TD
        {
            get => _txtTaxPay115TD;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxPay115TD = value;
            }
        }

        private System.Windows.Forms.Label _Label548;

        internal virtual System.Windows.Forms.Label Label548
        {
            get => _Label548;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label548 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtNetTaxpay115TD;

        internal virtual System.Windows.Forms.TextBox txtNetTaxpay115TD
        {
            get => _txtNetTaxpay115TD;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler1 = txtNetTaxpay115TD_TextChanged;
                System.Windows.Forms.TextBox obj;
                if (_txtNetTaxpay115TD != null)
                {
                    _txtNetTaxpay115TD.TextChanged -= handler1;
                }

                _txtNetTaxpay115TD = value;
                obj = _txtNetTaxpay115TD;
                if (obj != null)
                {
                    obj.TextChanged += handler1;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtNetRefund115TD;

        internal virtual System.Windows.Forms.TextBox txtNetRefund115TD
        {
            get => _txtNetRefund115TD;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNetRefund115TD = value;
            }
        }

        private System.Windows.Forms.Label _Label546;

        internal virtual System.Windows.Forms.Label Label546
        {
            get => _Label546;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label546 = value;
            }
        }

        private System.Windows.Forms.Label _Label545;

        internal virtual System.Windows.Forms.Label Label545
        {
            get => _Label545;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label545 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _txt115TD_9;

        internal virtual System.Windows.Forms.MaskedTextBox txt115TD_9
        {
            get => _txt115TD_9;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_9 = value;
            }
        }

        private System.Windows.Forms.CheckBox _chkprintdate;

        internal virtual System.Windows.Forms.CheckBox chkprintdate
        {
            get => _chkprintdate;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkprintdate = value;
            }
        }

        private System.Windows.Forms.CheckBox _ChkuploadITR;

        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
        {
            get => _ChkuploadITR;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ChkuploadITR = value;
            }
        }

        private System.Windows.Forms.Label _Label540;

        internal virtual System.Windows.Forms.Label Label540
        {
            get => _Label540;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label540 = value;
            }
        }

        private System.Windows.Forms.Label _Label539;

        internal virtual System.Windows.Forms.Label Label539
        {
            get => _Label539;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label539 = value;
            }
        }

        private System.Windows.Forms.Label _Label2;

        internal virtual System.Windows.Forms.Label Label2
        {
            get => _Label2;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        private System.Windows.Forms.Label _Label541;

        internal virtual System.Windows.Forms.Label Label541
        {
            get => _Label541;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label541 = value;
            }
        }

        private System.Windows.Forms.Label _Label547;

        internal virtual System.Windows.Forms.Label Label547
        {
            get => _Label547;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label547 = value;
            }
        }

        private System.Windows.Forms.Label _Label553;

        internal virtual System.Windows.Forms.Label Label553
        {
            get => _Label553;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label553 = value;
            }
        }

        private System.Windows.Forms.CheckBox _chkEditGCSetoff;

        internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff
        {
            get => _chkEditGCSetoff;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkEditGCSetoff = value;
            }
        }

        private System.Windows.Forms.CheckBox _chkPDF;

        internal virtual System.Windows.Forms.CheckBox chkPDF
        {
            get => _chkPDF;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkPDF = value;
            }
        }

        private System.Windows.Forms.Label _Label554;

        internal virtual System.Windows.Forms.Label Label554
        {
            get => _Label554;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label554 = value;
            }
        }

        private System.Windows.Forms.CheckBox _ChkSetA;

        internal virtual System.Windows.Forms.CheckBox ChkSetA
        {
            get => _ChkSetA;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ChkSetA = value;
            }
        }

        private System.Windows.Forms.CheckBox _ChkSetB;

        internal virtual System.Windows.Forms.CheckBox ChkSetB
        {
            get => _ChkSetB;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ChkSetB = value;
            }
        }
        private System.Windows.Forms.TextBox _txtForm10IEAAckNo2025;

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo2025
        {
            get => _txtForm10IEAAckNo2025;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo2025 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskForm10IEADate2025;

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate2025
        {
            get => _mskForm10IEADate2025;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate2025 = value;
            }
        }

        private System.Windows.Forms.Label _Label558;

        internal virtual System.Windows.Forms.Label Label558
        {
            get => _Label558;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label558 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboOutNewTax2025;

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax2025
        {
            get => _cboOutNewTax2025;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax2025 = value;
            }
        }

        private System.Windows.Forms.Label _Label559;

        internal virtual System.Windows.Forms.Label Label559
        {
            get => _Label559;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label559 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtForm10IEAAckNo2024;

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo2024
        {
            get => _txtForm10IEAAckNo2024;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo2024 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskForm10IEADate2024;

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate2024
        {
            get => _mskForm10IEADate2024;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate2024 = value;
            }
        }

        private System.Windows.Forms.Label _Label556;

        internal virtual System.Windows.Forms.Label Label556
        {
            get => _Label556;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label556 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboOutNewTax2024;

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax2024
        {
            get => _cboOutNewTax2024;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax2024 = value;
            }
        }

        private System.Windows.Forms.Label _Label557;

        internal virtual System.Windows.Forms.Label Label557
        {
            get => _Label557;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label557 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtForm10IEAAckNo12025;

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo12025
        {
            get => _txtForm10IEAAckNo12025;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo12025 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskForm10IEADate12025;

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate12025
        {
            get => _mskForm10IEADate12025;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate12025 = value;
            }
        }

        private System.Windows.Forms.Label _Label561;

        internal virtual System.Windows.Forms.Label Label561
        {
            get => _Label561;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label561 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboOutNewTax12025;

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax12025
        {
            get => _cboOutNewTax12025;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax12025 = value;
            }
        }

        private System.Windows.Forms.Label _Label564;

        internal virtual System.Windows.Forms.Label Label564
        {
            get => _Label564;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label564 = value;
            }
        }

        private System.Windows.Forms.Label _Label563;

        internal virtual System.Windows.Forms.Label Label563
        {
            get => _Label563;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label563 = value;
            }
        }

        private System.Windows.Forms.Label _Label562;

        internal virtual System.Windows.Forms.Label Label562
        {
            get => _Label562;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label562 = value;
            }
        }

        private System.Windows.Forms.Label _Label571;

        internal virtual System.Windows.Forms.Label Label571
        {
            get => _Label571;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label571 = value;
            }
        }

        private System.Windows.Forms.Label _Label570;

        internal virtual System.Windows.Forms.Label Label570
        {
            get => _Label570;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label570 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboOutNewTax2;

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax2
        {
            get => _cboOutNewTax2;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax2 = value;
            }
        }

        private System.Windows.Forms.Label _Label569;

        internal virtual System.Windows.Forms.Label Label569
        {
            get => _Label569;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label569 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtForm10IEAAckNo22025;

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo22025
        {
            get => _txtForm10IEAAckNo22025;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo22025 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskForm10IEADate22025;

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate22025
        {
            get => _mskForm10IEADate22025;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate22025 = value;
            }
        }

        private System.Windows.Forms.Label _Label565;

        internal virtual System.Windows.Forms.Label Label565
        {
            get => _Label565;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label565 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboOutNewTax22025;

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax22025
        {
            get => _cboOutNewTax22025;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax22025 = value;
            }
        }

        private System.Windows.Forms.Label _Label566;

        internal virtual System.Windows.Forms.Label Label566
        {
            get => _Label566;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label566 = value;
            }
        }

        private System.Windows.Forms.Label _Label567;

        internal virtual System.Windows.Forms.Label Label567
        {
            get => _Label567;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label567 = value;
            }
        }

        private System.Windows.Forms.Label _Label555;

        internal virtual System.Windows.Forms.Label Label555
        {
            get => _Label555;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label555 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtLTCG125Per;

        internal virtual System.Windows.Forms.TextBox txtLTCG125Per
        {
            get => _txtLTCG125Per;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler1 = txtLTCG10Per_TextChanged;
                System.Windows.Forms.TextBox obj;
                if (_txtLTCG125Per != null)
                {
                    _txtLTCG125Per.TextChanged -= handler1;
                }

                _txtLTCG125Per = value;
                obj = _txtLTCG125Per;
                if (obj != null)
                {
                    obj.TextChanged += handler1;
                }
            }
        }

        private System.Windows.Forms.Label _Label497;

        internal virtual System.Windows.Forms.Label Label497
        {
            get => _Label497;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label497 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSTCG20Per;

        internal virtual System.Windows.Forms.TextBox txtSTCG20Per
        {
            get => _txtSTCG20Per;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler1 = txtSTCG15Per_TextChanged;
                System.Windows.Forms.TextBox obj;
                if (_txtSTCG20Per != null)
                {
                    _txtSTCG20Per.TextChanged -= handler1;
                }

                _txtSTCG20Per = value;
                obj = _txtSTCG20Per;
                if (obj != null)
                {
                    obj.TextChanged += handler1;
                }
            }
        }

        private System.Windows.Forms.Label _Label426;

        internal virtual System.Windows.Forms.Label Label426
        {
            get => _Label426;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label426 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotLTCGAF23July;

        internal virtual System.Windows.Forms.TextBox txtTotLTCGAF23July
        {
            get => _txtTotLTCGAF23July;

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler1 = txtTotLTCGBF23July_TextChanged;
                System.Windows.Forms.TextBox obj;
                if (_txtTotLTCGAF23July != null)
                {
                    _txtTotLTCGAF23July.TextChanged -= handler1;
                }

                _txtTotLTCGAF23July = value;
                obj = _txtTotLTCGAF23July;
                if (obj != null)
                {
                    obj.TextChanged += handler1;
                }
            }
        }
    }
}
