namespace ElveTra
{
    public partial class frmITR4U_25
    {
        internal virtual System.Windows.Forms.TextBox txtITRUTotHead
        {
            get
            {
                return _txtITRUTotHead;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUTotHead != null)
                {
                    _txtITRUTotHead.TextChanged -= txtITRUTotHead_TextChanged;
                }

                _txtITRUTotHead = value;
                if (_txtITRUTotHead != null)
                {
                    _txtITRUTotHead.TextChanged += txtITRUTotHead_TextChanged;
                }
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

        internal virtual System.Windows.Forms.TextBox txtITRUCG
        {
            get
            {
                return _txtITRUCG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUCG != null)
                {
                    _txtITRUCG.TextChanged -= txtITRUSal_TextChanged;
                }

                _txtITRUCG = value;
                if (_txtITRUCG != null)
                {
                    _txtITRUCG.TextChanged += txtITRUSal_TextChanged;
                }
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

        internal virtual System.Windows.Forms.TextBox txtITRUHP
        {
            get
            {
                return _txtITRUHP;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUHP != null)
                {
                    _txtITRUHP.TextChanged -= txtITRUSal_TextChanged;
                }

                _txtITRUHP = value;
                if (_txtITRUHP != null)
                {
                    _txtITRUHP.TextChanged += txtITRUSal_TextChanged;
                }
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

        internal virtual System.Windows.Forms.TextBox txtITRUOS
        {
            get
            {
                return _txtITRUOS;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUOS != null)
                {
                    _txtITRUOS.TextChanged -= txtITRUSal_TextChanged;
                }

                _txtITRUOS = value;
                if (_txtITRUOS != null)
                {
                    _txtITRUOS.TextChanged += txtITRUSal_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label568
        {
            get
            {
                return _Label568;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label568 = value;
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

        internal virtual System.Windows.Forms.TextBox txtITRUTotIncPartBTI
        {
            get
            {
                return _txtITRUTotIncPartBTI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUTotIncPartBTI = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUBP
        {
            get
            {
                return _txtITRUBP;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUBP != null)
                {
                    _txtITRUBP.TextChanged -= txtITRUSal_TextChanged;
                }

                _txtITRUBP = value;
                if (_txtITRUBP != null)
                {
                    _txtITRUBP.TextChanged += txtITRUSal_TextChanged;
                }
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

        internal virtual System.Windows.Forms.Label Label572
        {
            get
            {
                return _Label572;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label572 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAmtRefundable
        {
            get
            {
                return _txtITRUAmtRefundable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUAmtRefundable != null)
                {
                    _txtITRUAmtRefundable.TextChanged -= txtITRUAmtPayable_TextChanged;
                }

                _txtITRUAmtRefundable = value;
                if (_txtITRUAmtRefundable != null)
                {
                    _txtITRUAmtRefundable.TextChanged += txtITRUAmtPayable_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUSal
        {
            get
            {
                return _txtITRUSal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRUSal != null)
                {
                    _txtITRUSal.TextChanged -= txtITRUSal_TextChanged;
                }

                _txtITRUSal = value;
                if (_txtITRUSal != null)
                {
                    _txtITRUSal.TextChanged += txtITRUSal_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label573
        {
            get
            {
                return _Label573;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label573 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label574
        {
            get
            {
                return _Label574;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label574 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label575
        {
            get
            {
                return _Label575;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label575 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label576
        {
            get
            {
                return _Label576;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label576 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label577
        {
            get
            {
                return _Label577;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label577 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label578
        {
            get
            {
                return _Label578;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label578 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label579
        {
            get
            {
                return _Label579;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label579 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label580
        {
            get
            {
                return _Label580;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label580 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label581
        {
            get
            {
                return _Label581;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label581 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment2
        {
            get
            {
                return _sprITRUTxPayment2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITRUTxPayment2 != null)
                {
                    _sprITRUTxPayment2.Advance -= sprITRUTxPayment2_Advance;
                    _sprITRUTxPayment2.Change -= sprITRUTxPayment2_Change;
                    _sprITRUTxPayment2.MouseDown -= sprITRUTxPayment2_MouseDown;
                }

                _sprITRUTxPayment2 = value;
                if (_sprITRUTxPayment2 != null)
                {
                    _sprITRUTxPayment2.Advance += sprITRUTxPayment2_Advance;
                    _sprITRUTxPayment2.Change += sprITRUTxPayment2_Change;
                    _sprITRUTxPayment2.MouseDown += sprITRUTxPayment2_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment2_Sheet1
        {
            get
            {
                return _sprITRUTxPayment2_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUTxPayment2_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRU140B2
        {
            get
            {
                return _txtITRU140B2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRU140B2 = value;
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

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment
        {
            get
            {
                return _sprITRUTxPayment;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprITRUTxPayment != null)
                {
                    _sprITRUTxPayment.Advance -= sprITRUTxPayment_Advance;
                    _sprITRUTxPayment.Change -= sprITRUTxPayment_Change;
                    _sprITRUTxPayment.MouseDown -= sprITRUTxPayment_MouseDown;
                }

                _sprITRUTxPayment = value;
                if (_sprITRUTxPayment != null)
                {
                    _sprITRUTxPayment.Advance += sprITRUTxPayment_Advance;
                    _sprITRUTxPayment.Change += sprITRUTxPayment_Change;
                    _sprITRUTxPayment.MouseDown += sprITRUTxPayment_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment_Sheet1
        {
            get
            {
                return _sprITRUTxPayment_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUTxPayment_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRU140B
        {
            get
            {
                return _txtITRU140B;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtITRU140B != null)
                {
                    _txtITRU140B.TextChanged -= txtITRU140B_TextChanged;
                }

                _txtITRU140B = value;
                if (_txtITRU140B != null)
                {
                    _txtITRU140B.TextChanged += txtITRU140B_TextChanged;
                }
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

        internal virtual System.Windows.Forms.TextBox txtITRURelifamt
        {
            get
            {
                return _txtITRURelifamt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRURelifamt = value;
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

        internal virtual System.Windows.Forms.Label Label185
        {
            get
            {
                return _Label185;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label185 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label200
        {
            get
            {
                return _Label200;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label200 = value;
            }
        }
    }
}
