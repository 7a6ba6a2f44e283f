namespace ElveTra {
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txt115TD_4ii
        {
            get
            {
                return _txt115TD_4ii;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txt115TD_1_TextChanged;
                if (_txt115TD_4ii is not null)
                {
                    _txt115TD_4ii.TextChanged -= obj;
                }

                _txt115TD_4ii = value;
                if (_txt115TD_4ii is not null)
                {
                    _txt115TD_4ii.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt115TD_4i
        {
            get
            {
                return _txt115TD_4i;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txt115TD_1_TextChanged;
                if (_txt115TD_4i is not null)
                {
                    _txt115TD_4i.TextChanged -= obj;
                }

                _txt115TD_4i = value;
                if (_txt115TD_4i is not null)
                {
                    _txt115TD_4i.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt115TD_3
        {
            get
            {
                return _txt115TD_3;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_3 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt115TD_2
        {
            get
            {
                return _txt115TD_2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txt115TD_1_TextChanged;
                if (_txt115TD_2 is not null)
                {
                    _txt115TD_2.TextChanged -= obj;
                }

                _txt115TD_2 = value;
                if (_txt115TD_2 is not null)
                {
                    _txt115TD_2.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label524
        {
            get
            {
                return _Label524;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label524 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label525
        {
            get
            {
                return _Label525;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label525 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label526
        {
            get
            {
                return _Label526;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label526 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label527
        {
            get
            {
                return _Label527;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label527 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label528
        {
            get
            {
                return _Label528;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label528 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label529
        {
            get
            {
                return _Label529;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label529 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt115TD_1
        {
            get
            {
                return _txt115TD_1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txt115TD_1_TextChanged;
                if (_txt115TD_1 is not null)
                {
                    _txt115TD_1.TextChanged -= obj;
                }

                _txt115TD_1 = value;
                if (_txt115TD_1 is not null)
                {
                    _txt115TD_1.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label530
        {
            get
            {
                return _Label530;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label530 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label544
        {
            get
            {
                return _Label544;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label544 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label543
        {
            get
            {
                return _Label543;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label543 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label542
        {
            get
            {
                return _Label542;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label542 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSur1015
        {
            get
            {
                return _txtSur1015;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSur1015 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPay115TD
        {
            get
            {
                return _txtTaxPay115TD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxPay115TD = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label548
        {
            get
            {
                return _Label548;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label548 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNetTaxpay115TD
        {
            get
            {
                return _txtNetTaxpay115TD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtNetTaxpay115TD_TextChanged;
                if (_txtNetTaxpay115TD is not null)
                {
                    _txtNetTaxpay115TD.TextChanged -= obj;
                }

                _txtNetTaxpay115TD = value;
                if (_txtNetTaxpay115TD is not null)
                {
                    _txtNetTaxpay115TD.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNetRefund115TD
        {
            get
            {
                return _txtNetRefund115TD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNetRefund115TD = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label546
        {
            get
            {
                return _Label546;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label546 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label545
        {
            get
            {
                return _Label545;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label545 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox txt115TD_9
        {
            get
            {
                return _txt115TD_9;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt115TD_9 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkprintdate
        {
            get
            {
                return _chkprintdate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkprintdate = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
        {
            get
            {
                return _ChkuploadITR;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ChkuploadITR = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label540
        {
            get
            {
                return _Label540;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label540 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label539
        {
            get
            {
                return _Label539;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label539 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label2
        {
            get
            {
                return _Label2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label541
        {
            get
            {
                return _Label541;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label541 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label547
        {
            get
            {
                return _Label547;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label547 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label553
        {
            get
            {
                return _Label553;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label553 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff
        {
            get
            {
                return _chkEditGCSetoff;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkEditGCSetoff = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkPDF
        {
            get
            {
                return _chkPDF;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkPDF = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label554
        {
            get
            {
                return _Label554;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label554 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox ChkSetA
        {
            get
            {
                return _ChkSetA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ChkSetA = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox ChkSetB
        {
            get
            {
                return _ChkSetB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ChkSetB = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo2025
        {
            get
            {
                return _txtForm10IEAAckNo2025;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo2025 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate2025
        {
            get
            {
                return _mskForm10IEADate2025;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate2025 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label558
        {
            get
            {
                return _Label558;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label558 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax2025
        {
            get
            {
                return _cboOutNewTax2025;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax2025 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label559
        {
            get
            {
                return _Label559;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label559 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo2024
        {
            get
            {
                return _txtForm10IEAAckNo2024;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo2024 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate2024
        {
            get
            {
                return _mskForm10IEADate2024;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate2024 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label556
        {
            get
            {
                return _Label556;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label556 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax2024
        {
            get
            {
                return _cboOutNewTax2024;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax2024 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label557
        {
            get
            {
                return _Label557;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label557 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo12025
        {
            get
            {
                return _txtForm10IEAAckNo12025;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo12025 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate12025
        {
            get
            {
                return _mskForm10IEADate12025;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate12025 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label561
        {
            get
            {
                return _Label561;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label561 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax12025
        {
            get
            {
                return _cboOutNewTax12025;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax12025 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label564
        {
            get
            {
                return _Label564;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label564 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label563
        {
            get
            {
                return _Label563;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label563 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label562
        {
            get
            {
                return _Label562;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label562 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label571
        {
            get
            {
                return _Label571;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label571 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label570
        {
            get
            {
                return _Label570;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label570 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax2
        {
            get
            {
                return _cboOutNewTax2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax2 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label569
        {
            get
            {
                return _Label569;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label569 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo22025
        {
            get
            {
                return _txtForm10IEAAckNo22025;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo22025 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEADate22025
        {
            get
            {
                return _mskForm10IEADate22025;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate22025 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label565
        {
            get
            {
                return _Label565;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label565 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax22025
        {
            get
            {
                return _cboOutNewTax22025;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax22025 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label566
        {
            get
            {
                return _Label566;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label566 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label567
        {
            get
            {
                return _Label567;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label567 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label555
        {
            get
            {
                return _Label555;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label555 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG125Per
        {
            get
            {
                return _txtLTCG125Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtLTCG10Per_TextChanged;
                if (_txtLTCG125Per is not null)
                {
                    _txtLTCG125Per.TextChanged -= obj;
                }

                _txtLTCG125Per = value;
                if (_txtLTCG125Per is not null)
                {
                    _txtLTCG125Per.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label497
        {
            get
            {
                return _Label497;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label497 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCG20Per
        {
            get
            {
                return _txtSTCG20Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtSTCG15Per_TextChanged;
                if (_txtSTCG20Per is not null)
                {
                    _txtSTCG20Per.TextChanged -= obj;
                }

                _txtSTCG20Per = value;
                if (_txtSTCG20Per is not null)
                {
                    _txtSTCG20Per.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label426
        {
            get
            {
                return _Label426;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label426 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotLTCGAF23July
        {
            get
            {
                return _txtTotLTCGAF23July;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtTotLTCGBF23July_TextChanged;
                if (_txtTotLTCGAF23July is not null)
                {
                    _txtTotLTCGAF23July.TextChanged -= obj;
                }

                _txtTotLTCGAF23July = value;
                if (_txtTotLTCGAF23July is not null)
                {
                    _txtTotLTCGAF23July.TextChanged += obj;
                }
            }
        }
    }
}
