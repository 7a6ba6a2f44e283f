using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {
        internal virtual TextBox txt80EEAllowable
        {
            get
            {
                return _txt80EEAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAllowable_TextChanged;
                if (_txt80EEAllowable != null)
                {
                    _txt80EEAllowable.TextChanged -= obj;
                }

                _txt80EEAllowable = value;
                if (_txt80EEAllowable != null)
                {
                    _txt80EEAllowable.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80EEAmt
        {
            get
            {
                return _txt80EEAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAmt_TextChanged;
                if (_txt80EEAmt != null)
                {
                    _txt80EEAmt.TextChanged -= obj;
                }

                _txt80EEAmt = value;
                if (_txt80EEAmt != null)
                {
                    _txt80EEAmt.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80GGAllowable
        {
            get
            {
                return _txt80GGAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAllowable_TextChanged;
                if (_txt80GGAllowable != null)
                {
                    _txt80GGAllowable.TextChanged -= obj;
                }

                _txt80GGAllowable = value;
                if (_txt80GGAllowable != null)
                {
                    _txt80GGAllowable.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80GGAmt
        {
            get
            {
                return _txt80GGAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAmt_TextChanged;
                if (_txt80GGAmt != null)
                {
                    _txt80GGAmt.TextChanged -= obj;
                }

                _txt80GGAmt = value;
                if (_txt80GGAmt != null)
                {
                    _txt80GGAmt.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80GAllowable
        {
            get
            {
                return _txt80GAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAllowable_TextChanged;
                if (_txt80GAllowable != null)
                {
                    _txt80GAllowable.TextChanged -= obj;
                }

                _txt80GAllowable = value;
                if (_txt80GAllowable != null)
                {
                    _txt80GAllowable.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80GAmt
        {
            get
            {
                return _txt80GAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAmt_TextChanged;
                if (_txt80GAmt != null)
                {
                    _txt80GAmt.TextChanged -= obj;
                }

                _txt80GAmt = value;
                if (_txt80GAmt != null)
                {
                    _txt80GAmt.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80GGCAllowable
        {
            get
            {
                return _txt80GGCAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAllowable_TextChanged;
                if (_txt80GGCAllowable != null)
                {
                    _txt80GGCAllowable.TextChanged -= obj;
                }

                _txt80GGCAllowable = value;
                if (_txt80GGCAllowable != null)
                {
                    _txt80GGCAllowable.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80GGCAmt
        {
            get
            {
                return _txt80GGCAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAmt_TextChanged;
                if (_txt80GGCAmt != null)
                {
                    _txt80GGCAmt.TextChanged -= obj;
                }

                _txt80GGCAmt = value;
                if (_txt80GGCAmt != null)
                {
                    _txt80GGCAmt.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80GGAAllowable
        {
            get
            {
                return _txt80GGAAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAllowable_TextChanged;
                if (_txt80GGAAllowable != null)
                {
                    _txt80GGAAllowable.TextChanged -= obj;
                }

                _txt80GGAAllowable = value;
                if (_txt80GGAAllowable != null)
                {
                    _txt80GGAAllowable.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80GGAAmt
        {
            get
            {
                return _txt80GGAAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAmt_TextChanged;
                if (_txt80GGAAmt != null)
                {
                    _txt80GGAAmt.TextChanged -= obj;
                }

                _txt80GGAAmt = value;
                if (_txt80GGAAmt != null)
                {
                    _txt80GGAAmt.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80QQBAllowable
        {
            get
            {
                return _txt80QQBAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAllowable_TextChanged;
                if (_txt80QQBAllowable != null)
                {
                    _txt80QQBAllowable.TextChanged -= obj;
                }

                _txt80QQBAllowable = value;
                if (_txt80QQBAllowable != null)
                {
                    _txt80QQBAllowable.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80QQBAmt
        {
            get
            {
                return _txt80QQBAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAmt_TextChanged;
                if (_txt80QQBAmt != null)
                {
                    _txt80QQBAmt.TextChanged -= obj;
                }

                _txt80QQBAmt = value;
                if (_txt80QQBAmt != null)
                {
                    _txt80QQBAmt.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80RRBAllowable
        {
            get
            {
                return _txt80RRBAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAllowable_TextChanged;
                if (_txt80RRBAllowable != null)
                {
                    _txt80RRBAllowable.TextChanged -= obj;
                }

                _txt80RRBAllowable = value;
                if (_txt80RRBAllowable != null)
                {
                    _txt80RRBAllowable.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80RRBAmt
        {
            get
            {
                return _txt80RRBAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAmt_TextChanged;
                if (_txt80RRBAmt != null)
                {
                    _txt80RRBAmt.TextChanged -= obj;
                }

                _txt80RRBAmt = value;
                if (_txt80RRBAmt != null)
                {
                    _txt80RRBAmt.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80UAllowable
        {
            get
            {
                return _txt80UAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAllowable_TextChanged;
                if (_txt80UAllowable != null)
                {
                    _txt80UAllowable.TextChanged -= obj;
                }

                _txt80UAllowable = value;
                if (_txt80UAllowable != null)
                {
                    _txt80UAllowable.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80UAmt
        {
            get
            {
                return _txt80UAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAmt_TextChanged;
                if (_txt80UAmt != null)
                {
                    _txt80UAmt.TextChanged -= obj;
                }

                _txt80UAmt = value;
                if (_txt80UAmt != null)
                {
                    _txt80UAmt.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80TTAAllowable
        {
            get
            {
                return _txt80TTAAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAllowable_TextChanged;
                if (_txt80TTAAllowable != null)
                {
                    _txt80TTAAllowable.TextChanged -= obj;
                }

                _txt80TTAAllowable = value;
                if (_txt80TTAAllowable != null)
                {
                    _txt80TTAAllowable.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txt80TTAAmt
        {
            get
            {
                return _txt80TTAAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt80CAmt_TextChanged;
                if (_txt80TTAAmt != null)
                {
                    _txt80TTAAmt.TextChanged -= obj;
                }

                _txt80TTAAmt = value;
                if (_txt80TTAAmt != null)
                {
                    _txt80TTAAmt.TextChanged += obj;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprOtherExemptDetails
        {
            get
            {
                return _sprOtherExemptDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprOtherExemptDetails_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprOtherExemptDetails_Change;
                MouseEventHandler value3 = sprOtherExemptDetails_MouseDown;
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Advance -= obj;
                    _sprOtherExemptDetails.Change -= value2;
                    _sprOtherExemptDetails.MouseDown -= value3;
                }

                _sprOtherExemptDetails = value;
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Advance += obj;
                    _sprOtherExemptDetails.Change += value2;
                    _sprOtherExemptDetails.MouseDown += value3;
                }
            }
        }
        internal virtual TextBox txtOSotherinterest
        {
            get
            {
                return _txtOSotherinterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtOSbnksaving_TextChanged;
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged -= obj;
                }

                _txtOSotherinterest = value;
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txtOSTaxRefund
        {
            get
            {
                return _txtOSTaxRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtOSbnksaving_TextChanged;
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged -= obj;
                }

                _txtOSTaxRefund = value;
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txtOSTermDeposit
        {
            get
            {
                return _txtOSTermDeposit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtOSbnksaving_TextChanged;
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged -= obj;
                }

                _txtOSTermDeposit = value;
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txtOSbnksaving
        {
            get
            {
                return _txtOSbnksaving;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtOSbnksaving_TextChanged;
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged -= obj;
                }

                _txtOSbnksaving = value;
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged += obj;
                }
            }
        }
        internal virtual TextBox txtSIincTot
        {
            get
            {
                return _txtSIincTot;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtSITAXTotal_TextChanged;
                if (_txtSIincTot != null)
                {
                    _txtSIincTot.TextChanged -= obj;
                }

                _txtSIincTot = value;
                if (_txtSIincTot != null)
                {
                    _txtSIincTot.TextChanged += obj;
                }
            }
        }
        internal virtual Button btnSaveToComputation
        {
            get
            {
                return _btnSaveToComputation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = btnSaveToComputation_Click;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click -= obj;
                }

                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click += obj;
                }
            }
        }
    }
}
