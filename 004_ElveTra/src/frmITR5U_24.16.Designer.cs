using FarPoint.Win.Spread;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        internal virtual TextBox txt115TD_7
        {
            get { return _txt115TD_7; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_7 != null)
                {
                    _txt115TD_7.TextChanged -= handler;
                }
                _txt115TD_7 = value;
                if (_txt115TD_7 != null)
                {
                    _txt115TD_7.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txt115TD_6
        {
            get { return _txt115TD_6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt115TD_6 = value; }
        }

        internal virtual TextBox txt115TD_5
        {
            get { return _txt115TD_5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_5 != null)
                {
                    _txt115TD_5.TextChanged -= handler;
                }
                _txt115TD_5 = value;
                if (_txt115TD_5 != null)
                {
                    _txt115TD_5.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label531
        {
            get { return _Label531; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label531 = value; }
        }

        internal virtual Label Label532
        {
            get { return _Label532; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label532 = value; }
        }

        internal virtual Label Label533
        {
            get { return _Label533; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label533 = value; }
        }

        internal virtual Label Label534
        {
            get { return _Label534; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label534 = value; }
        }

        internal virtual Label Label522
        {
            get { return _Label522; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label522 = value; }
        }

        internal virtual FpSpread spr115TDPaymentDetails
        {
            get { return _spr115TDPaymentDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var advanceHandler = new AdvanceEventHandler(spr115TDPaymentDetails_Advance);
                var mouseDownHandler = new MouseEventHandler(spr115TDPaymentDetails_MouseDown);
                var changeHandler = new ChangeEventHandler(spr115TDPaymentDetails_Change);
                if (_spr115TDPaymentDetails != null)
                {
                    _spr115TDPaymentDetails.Advance -= advanceHandler;
                    ((Control)_spr115TDPaymentDetails).MouseDown -= mouseDownHandler;
                    _spr115TDPaymentDetails.Change -= changeHandler;
                }
                _spr115TDPaymentDetails = value;
                if (_spr115TDPaymentDetails != null)
                {
                    _spr115TDPaymentDetails.Advance += advanceHandler;
                    ((Control)_spr115TDPaymentDetails).MouseDown += mouseDownHandler;
                    _spr115TDPaymentDetails.Change += changeHandler;
                }
            }
        }

        internal virtual SheetView spr115TDPaymentDetails_Sheet1
        {
            get { return _spr115TDPaymentDetails_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr115TDPaymentDetails_Sheet1 = value; }
        }

        internal virtual Label Label523
        {
            get { return _Label523; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label523 = value; }
        }

        internal virtual TextBox txt115TD_4iv
        {
            get { return _txt115TD_4iv; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_4iv != null)
                {
                    _txt115TD_4iv.TextChanged -= handler;
                }
                _txt115TD_4iv = value;
                if (_txt115TD_4iv != null)
                {
                    _txt115TD_4iv.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txt115TD_4iii
        {
            get { return _txt115TD_4iii; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_4iii != null)
                {
                    _txt115TD_4iii.TextChanged -= handler;
                }
                _txt115TD_4iii = value;
                if (_txt115TD_4iii != null)
                {
                    _txt115TD_4iii.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txt115TD_4ii
        {
            get { return _txt115TD_4ii; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_4ii != null)
                {
                    _txt115TD_4ii.TextChanged -= handler;
                }
                _txt115TD_4ii = value;
                if (_txt115TD_4ii != null)
                {
                    _txt115TD_4ii.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txt115TD_4i
        {
            get { return _txt115TD_4i; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_4i != null)
                {
                    _txt115TD_4i.TextChanged -= handler;
                }
                _txt115TD_4i = value;
                if (_txt115TD_4i != null)
                {
                    _txt115TD_4i.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txt115TD_3
        {
            get { return _txt115TD_3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt115TD_3 = value; }
        }

        internal virtual TextBox txt115TD_2
        {
            get { return _txt115TD_2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_2 != null)
                {
                    _txt115TD_2.TextChanged -= handler;
                }
                _txt115TD_2 = value;
                if (_txt115TD_2 != null)
                {
                    _txt115TD_2.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label524
        {
            get { return _Label524; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label524 = value; }
        }

        internal virtual Label Label525
        {
            get { return _Label525; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label525 = value; }
        }

        internal virtual Label Label526
        {
            get { return _Label526; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label526 = value; }
        }

        internal virtual Label Label527
        {
            get { return _Label527; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label527 = value; }
        }

        internal virtual Label Label528
        {
            get { return _Label528; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label528 = value; }
        }

        internal virtual Label Label529
        {
            get { return _Label529; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label529 = value; }
        }

        internal virtual TextBox txt115TD_1
        {
            get { return _txt115TD_1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txt115TD_1_TextChanged);
                if (_txt115TD_1 != null)
                {
                    _txt115TD_1.TextChanged -= handler;
                }
                _txt115TD_1 = value;
                if (_txt115TD_1 != null)
                {
                    _txt115TD_1.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label530
        {
            get { return _Label530; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label530 = value; }
        }

        internal virtual Label Label544
        {
            get { return _Label544; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label544 = value; }
        }

        internal virtual Label Label543
        {
            get { return _Label543; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label543 = value; }
        }

        internal virtual Label Label542
        {
            get { return _Label542; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label542 = value; }
        }

        internal virtual TextBox txtSur1015
        {
            get { return _txtSur1015; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSur1015 = value; }
        }

        internal virtual TextBox txtTaxPay115TD
        {
            get { return _txtTaxPay115TD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTaxPay115TD = value; }
        }

        internal virtual Label Label548
        {
            get { return _Label548; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label548 = value; }
        }

        internal virtual TextBox txtNetTaxpay115TD
        {
            get { return _txtNetTaxpay115TD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(txtNetTaxpay115TD_TextChanged);
                if (_txtNetTaxpay115TD != null)
                {
                    _txtNetTaxpay115TD.TextChanged -= handler;
                }
                _txtNetTaxpay115TD = value;
                if (_txtNetTaxpay115TD != null)
                {
                    _txtNetTaxpay115TD.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtNetRefund115TD
        {
            get { return _txtNetRefund115TD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtNetRefund115TD = value; }
        }

        internal virtual Label Label546
        {
            get { return _Label546; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label546 = value; }
        }

        internal virtual Label Label545
        {
            get { return _Label545; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label545 = value; }
        }

        internal virtual MaskedTextBox txt115TD_9
        {
            get { return _txt115TD_9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt115TD_9 = value; }
        }

        internal virtual CheckBox chkprintdate
        {
            get { return _chkprintdate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkprintdate = value; }
        }

        internal virtual CheckBox ChkuploadITR
        {
            get { return _ChkuploadITR; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ChkuploadITR = value; }
        }

        internal virtual Label Label540
        {
            get { return _Label540; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label540 = value; }
        }

        internal virtual Label Label539
        {
            get { return _Label539; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label539 = value; }
        }

        internal virtual Label Label2
        {
            get { return _Label2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label2 = value; }
        }

        internal virtual Label Label541
        {
            get { return _Label541; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label541 = value; }
        }

        internal virtual Label Label547
        {
            get { return _Label547; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label547 = value; }
        }

        internal virtual Label Label549
        {
            get { return _Label549; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label549 = value; }
        }

        internal virtual Label Label550
        {
            get { return _Label550; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label550 = value; }
        }

        internal virtual Label Label551
        {
            get { return _Label551; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label551 = value; }
        }

        internal virtual Label Label552
        {
            get { return _Label552; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label552 = value; }
        }

        internal virtual Label Label553
        {
            get { return _Label553; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label553 = value; }
        }

        internal virtual TabPage TabPage32
        {
            get { return _TabPage32; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage32 = value; }
        }

        internal virtual TabPage TabPage33
        {
            get { return _TabPage33; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage33 = value; }
        }

        internal virtual Label Label554
        {
            get { return _Label554; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label554 = value; }
        }

        internal virtual MaskedTextBox mskITRUpan
        {
            get { return _mskITRUpan; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskITRUpan = value; }
        }

        internal virtual Label Label555
        {
            get { return _Label555; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label555 = value; }
        }

        internal virtual ComboBox cboITRUITRType
        {
            get { return _cboITRUITRType; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboITRUITRType = value; }
        }

        internal virtual FpSpread sprITRUReturn
        {
            get { return _sprITRUReturn; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new AdvanceEventHandler(sprReturn_Advance);
                if (_sprITRUReturn != null)
                {
                    _sprITRUReturn.Advance -= handler;
                }
                _sprITRUReturn = value;
                if (_sprITRUReturn != null)
                {
                    _sprITRUReturn.Advance += handler;
                }
            }
        }

        internal virtual SheetView sprITRUReturn_Sheet1
        {
            get { return _sprITRUReturn_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITRUReturn_Sheet1 = value; }
        }

        internal virtual ComboBox cboITRUTaxReturn
        {
            get { return _cboITRUTaxReturn; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboITRUTaxReturn = value; }
        }

        internal virtual FpSpread sprITRUReasons
        {
            get { return _sprITRUReasons; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new AdvanceEventHandler(sprReasons_Advance);
                if (_sprITRUReasons != null)
                {
                    _sprITRUReasons.Advance -= handler;
                }
                _sprITRUReasons = value;
                if (_sprITRUReasons != null)
                {
                    _sprITRUReasons.Advance += handler;
                }
            }
        }

        internal virtual SheetView sprITRUReasons_Sheet1
        {
            get { return _sprITRUReasons_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprITRUReasons_Sheet1 = value; }
        }

        internal virtual ComboBox cboITRUTaxcredit
        {
            get { return _cboITRUTaxcredit; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboITRUTaxcredit = value; }
        }

        internal virtual Label Label556
        {
            get { return _Label556; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label556 = value; }
        }

        internal virtual ComboBox cboITRUAssyr
        {
            get { return _cboITRUAssyr; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(cboITRUAssyr_SelectedIndexChanged);
                if (_cboITRUAssyr != null)
                {
                    _cboITRUAssyr.SelectedIndexChanged -= handler;
                }
                _cboITRUAssyr = value;
                if (_cboITRUAssyr != null)
                {
                    _cboITRUAssyr.SelectedIndexChanged += handler;
                }
            }
        }

        internal virtual Label Label557
        {
            get { return _Label557; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label557 = value; }
        }

        internal virtual Label Label558
        {
            get { return _Label558; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label558 = value; }
        }
    }
}
