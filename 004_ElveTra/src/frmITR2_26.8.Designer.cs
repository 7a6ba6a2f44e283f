using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {
        private TextBox _txt80EEAllowable;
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

        private TextBox _txt80EEAmt;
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

        private Label _Label340;
        internal virtual Label Label340
        {
            get
            {
                return _Label340;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label340 = value;
            }
        }

        private TextBox _txt80GGAllowable;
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

        private TextBox _txt80GGAmt;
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

        private Label _Label342;
        internal virtual Label Label342
        {
            get
            {
                return _Label342;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label342 = value;
            }
        }

        private TextBox _txt80GAllowable;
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

        private TextBox _txt80GAmt;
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

        private Label _Label341;
        internal virtual Label Label341
        {
            get
            {
                return _Label341;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label341 = value;
            }
        }

        private TextBox _txt80GGCAllowable;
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

        private TextBox _txt80GGCAmt;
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

        private Label _Label344;
        internal virtual Label Label344
        {
            get
            {
                return _Label344;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label344 = value;
            }
        }

        private TextBox _txt80GGAAllowable;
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

        private TextBox _txt80GGAAmt;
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

        private Label _Label343;
        internal virtual Label Label343
        {
            get
            {
                return _Label343;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label343 = value;
            }
        }

        private Label _Label347;
        internal virtual Label Label347
        {
            get
            {
                return _Label347;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label347 = value;
            }
        }

        private TextBox _txt80QQBAllowable;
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

        private TextBox _txt80QQBAmt;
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

        private Label _Label346;
        internal virtual Label Label346
        {
            get
            {
                return _Label346;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label346 = value;
            }
        }

        private Label _Label345;
        internal virtual Label Label345
        {
            get
            {
                return _Label345;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label345 = value;
            }
        }

        private TextBox _txt80RRBAllowable;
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

        private TextBox _txt80RRBAmt;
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

        private TextBox _txt80UAllowable;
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

        private TextBox _txt80UAmt;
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

        private ComboBox _cbo80UType;
        internal virtual ComboBox cbo80UType
        {
            get
            {
                return _cbo80UType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cbo80UType = value;
            }
        }

        private Label _Label349;
        internal virtual Label Label349
        {
            get
            {
                return _Label349;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label349 = value;
            }
        }

        private TextBox _txt80TTAAllowable;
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

        private TextBox _txt80TTAAmt;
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

        private Label _Label348;
        internal virtual Label Label348
        {
            get
            {
                return _Label348;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label348 = value;
            }
        }

        private Label _Label180;
        internal virtual Label Label180
        {
            get
            {
                return _Label180;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label180 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOtherExemptDetails;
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

        private FarPoint.Win.Spread.SheetView _sprOtherExemptDetails_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1
        {
            get
            {
                return _sprOtherExemptDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOtherExemptDetails_Sheet1 = value;
            }
        }

        private ComboBox _cboCapacity;
        internal virtual ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
            }
        }

        private Label _Label350;
        internal virtual Label Label350
        {
            get
            {
                return _Label350;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label350 = value;
            }
        }

        private Label _Label297;
        internal virtual Label Label297
        {
            get
            {
                return _Label297;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label297 = value;
            }
        }

        private Label _Label177;
        internal virtual Label Label177
        {
            get
            {
                return _Label177;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label177 = value;
            }
        }

        private Label _Label138;
        internal virtual Label Label138
        {
            get
            {
                return _Label138;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label138 = value;
            }
        }

        private TextBox _txtOSotherinterest;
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

        private TextBox _txtOSTaxRefund;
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

        private TextBox _txtOSTermDeposit;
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

        private TextBox _txtOSbnksaving;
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

        private TextBox _txtSIincTot;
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

        private Button _btnSaveToComputation;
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

        private ComboBox _cboSubResident;
        internal virtual ComboBox cboSubResident
        {
            get
            {
                return _cboSubResident;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSubResident = value;
            }
        }

        private Label _Label351;
        internal virtual Label Label351
        {
            get
            {
                return _Label351;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label351 = value;
            }
        }

        private Label _Label352;
        internal virtual Label Label352
        {
            get
            {
                return _Label352;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label352 = value;
            }
        }

        private Label _Label354;

        internal virtual Label Label354
        {
            get
            {
                return _Label354;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label354 = value;
            }
        }

        private TextBox _txtNonResTIN;
        internal virtual TextBox txtNonResTIN
        {
            get
            {
                return _txtNonResTIN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNonResTIN = value;
            }
        }

        private Label _Label353;
        internal virtual Label Label353
        {
            get
            {
                return _Label353;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label353 = value;
            }
        }

        private GroupBox _grbnonResident;
        internal virtual GroupBox grbnonResident
        {
            get
            {
                return _grbnonResident;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbnonResident = value;
            }
        }

        private TextBox _txtNonResPeriod;
        internal virtual TextBox txtNonResPeriod
        {
            get
            {
                return _txtNonResPeriod;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNonResPeriod = value;
            }
        }

        private Label _Label355;
        internal virtual Label Label355
        {
            get
            {
                return _Label355;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label355 = value;
            }
        }

        private Label _Label356;
        internal virtual Label Label356
        {
            get
            {
                return _Label356;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label356 = value;
            }
        }

        private TextBox _txtNonResTIN2;
        internal virtual TextBox txtNonResTIN2
        {
            get
            {
                return _txtNonResTIN2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNonResTIN2 = value;
            }
        }

        private Label _Label357;
        internal virtual Label Label357
        {
            get
            {
                return _Label357;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label357 = value;
            }
        }
    }
}
