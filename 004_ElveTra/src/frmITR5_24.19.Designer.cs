using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txt115TD_7;
        internal virtual System.Windows.Forms.TextBox txt115TD_7
        {
            get { return _txt115TD_7; } 
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                System.EventHandler evh = new System.EventHandler(txt115TD_1_TextChanged);
                var tbf = _txt115TD_7;
                if (tbf != null)
                {
                    tbf.TextChanged -= evh;
                }
                _txt115TD_7 = value;
                tbf = _txt115TD_7;
                if (tbf != null)
                {
                    tbf.TextChanged += evh;
                }
                
            }
        }

        private System.Windows.Forms.TextBox _txt115TD_6;
        internal virtual System.Windows.Forms.TextBox txt115TD_6
        {
            get { return _txt115TD_6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_txt115TD_6 = value; } 
            
        }

        private System.Windows.Forms.TextBox _txt115TD_5;
        internal virtual System.Windows.Forms.TextBox txt115TD_5
        {
            get { return _txt115TD_5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                {
                    System.EventHandler evh = new System.EventHandler(txt115TD_1_TextChanged);
                    var tbf = _txt115TD_5;
                    if (tbf != null)
                    {
                        tbf.TextChanged -= evh;
                    }
                    _txt115TD_5 = value;
                    tbf = _txt115TD_5;
                    if (tbf != null)
                    {
                        tbf.TextChanged += evh;
                    }
                
                }
            }
        }

        private System.Windows.Forms.Label _Label531;

        internal virtual System.Windows.Forms.Label Label531
        {
            get { return _Label531; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label531 = value; }
        }

        private System.Windows.Forms.Label _Label532;

        internal virtual System.Windows.Forms.Label Label532
        {
            get { return _Label532; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label532 = value; }
        }

        private System.Windows.Forms.Label _Label533;

        internal virtual System.Windows.Forms.Label Label533
        {
            get { return _Label533; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label533 = value; }
        }

        private System.Windows.Forms.Label _Label534;

        internal virtual System.Windows.Forms.Label Label534
        {
            get { return _Label534; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label534 = value; }
        }

        private System.Windows.Forms.Label _Label522;

        internal virtual System.Windows.Forms.Label Label522
        {
            get { return _Label522; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label522 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _spr115TDPaymentDetails;

        internal virtual FarPoint.Win.Spread.FpSpread spr115TDPaymentDetails
        {
            get { return _spr115TDPaymentDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                FarPoint.Win.Spread.AdvanceEventHandler avh = new FarPoint.Win.Spread.AdvanceEventHandler(spr115TDPaymentDetails_Advance);
                System.Windows.Forms.MouseEventHandler mdh = new System.Windows.Forms.MouseEventHandler(spr115TDPaymentDetails_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler ceh = new FarPoint.Win.Spread.ChangeEventHandler(spr115TDPaymentDetails_Change);
                    var sdf = _spr115TDPaymentDetails;
                if (sdf != null)
                {
                    sdf.Advance -= avh;
                    ((System.Windows.Forms.Control)sdf).MouseDown -= mdh;
                    sdf.Change -= ceh;
                }
                _spr115TDPaymentDetails = value;
                sdf = _spr115TDPaymentDetails;
                if (sdf != null)
                {
                    sdf.Advance += avh;
                    ((System.Windows.Forms.Control)sdf).MouseDown += mdh;
                    sdf.Change += ceh;
                }
            } 
           
        }

        private FarPoint.Win.Spread.SheetView _spr115TDPaymentDetails_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView spr115TDPaymentDetails_Sheet1
        {
            get { return _spr115TDPaymentDetails_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_spr115TDPaymentDetails_Sheet1 = value; }
        }

        private System.Windows.Forms.Label _Label523;

        internal virtual System.Windows.Forms.Label Label523
        {
            get { return _Label523; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label523 = value; }
        }

        private System.Windows.Forms.TextBox _txt115TD_4iv;
        internal virtual System.Windows.Forms.TextBox txt115TD_4iv
        {
            get { return _txt115TD_4iv; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                {
                    System.EventHandler evh = new System.EventHandler(txt115TD_1_TextChanged);
                    var tbf = _txt115TD_4iv;
                    if (tbf != null)
                    {
                        tbf.TextChanged -= evh;
                    }
                    _txt115TD_4iv = value;
                    tbf = _txt115TD_4iv;
                    if (tbf != null)
                    {
                        tbf.TextChanged += evh;
                    }
                
                }
            }
        }

        private System.Windows.Forms.TextBox _txt115TD_4iii;
        internal virtual System.Windows.Forms.TextBox txt115TD_4iii
        {
            get { return _txt115TD_4iii; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                {
                    System.EventHandler evh = new System.EventHandler(txt115TD_1_TextChanged);
                    var tbf = _txt115TD_4iii;
                    if (tbf != null)
                    {
                        tbf.TextChanged -= evh;
                    }
                    _txt115TD_4iii = value;
                    tbf = _txt115TD_4iii;
                    if (tbf != null)
                    {
                        tbf.TextChanged += evh;
                    }
                
                }
            }
        }

        private System.Windows.Forms.TextBox _txt115TD_4ii;
        internal virtual System.Windows.Forms.TextBox txt115TD_4ii
        {
            get { return _txt115TD_4ii; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                {
                    System.EventHandler evh = new System.EventHandler(txt115TD_1_TextChanged);
                    var tbf = _txt115TD_4ii;
                    if (tbf != null)
                    {
                        tbf.TextChanged -= evh;
                    }
                    _txt115TD_4ii = value;
                    tbf = _txt115TD_4ii;
                    if (tbf != null)
                    {
                        tbf.TextChanged += evh;
                    }
                
                }
            }
        }

        private System.Windows.Forms.TextBox _txt115TD_4i;
        internal virtual System.Windows.Forms.TextBox txt115TD_4i
        {
            get { return _txt115TD_4i; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                {
                    System.EventHandler evh = new System.EventHandler(txt115TD_1_TextChanged);
                    var tbf = _txt115TD_4i;
                    if (tbf != null)
                    {
                        tbf.TextChanged -= evh;
                    }
                    _txt115TD_4i = value;
                    tbf = _txt115TD_4i;
                    if (tbf != null)
                    {
                        tbf.TextChanged += evh;
                    }
                
                }
            }
        }

        private System.Windows.Forms.TextBox _txt115TD_3;

        internal virtual System.Windows.Forms.TextBox txt115TD_3
        {
            get { return _txt115TD_3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_txt115TD_3 = value; }
        }

        private System.Windows.Forms.TextBox _txt115TD_2;
        internal virtual System.Windows.Forms.TextBox txt115TD_2
        {
            get { return _txt115TD_2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                {
                    System.EventHandler evh = new System.EventHandler(txt115TD_1_TextChanged);
                    var tbf = _txt115TD_2;
                    if (tbf != null)
                    {
                        tbf.TextChanged -= evh;
                    }
                    _txt115TD_2 = value;
                    tbf = _txt115TD_2;
                    if (tbf != null)
                    {
                        tbf.TextChanged += evh;
                    }
                
                }
            }
        }

        private System.Windows.Forms.Label _Label524;

        internal virtual System.Windows.Forms.Label Label524
        {
            get { return _Label524; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label524 = value; }
        }

        private System.Windows.Forms.Label _Label525;

        internal virtual System.Windows.Forms.Label Label525
        {
            get { return _Label525; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label525 = value; }
        }

        private System.Windows.Forms.Label _Label526;

        internal virtual System.Windows.Forms.Label Label526
        {
            get { return _Label526; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label526 = value; }
        }

        private System.Windows.Forms.Label _Label527;

        internal virtual System.Windows.Forms.Label Label527
        {
            get { return _Label527; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label527 = value; }
        }

        private System.Windows.Forms.Label _Label528;

        internal virtual System.Windows.Forms.Label Label528
        {
            get { return _Label528; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label528 = value; }
        }

        private System.Windows.Forms.Label _Label529;

        internal virtual System.Windows.Forms.Label Label529
        {
            get { return _Label529; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label529 = value; }
        }

        private System.Windows.Forms.TextBox _txt115TD_1;
        internal virtual System.Windows.Forms.TextBox txt115TD_1
        {
            get { return _txt115TD_1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                {
                    System.EventHandler evh = new System.EventHandler(txt115TD_1_TextChanged);
                    var tbf = _txt115TD_1;
                    if (tbf != null)
                    {
                        tbf.TextChanged -= evh;
                    }
                    _txt115TD_1 = value;
                    tbf = _txt115TD_1;
                    if (tbf != null)
                    {
                        tbf.TextChanged += evh;
                    }
                
                }
            }
        }

        private System.Windows.Forms.Label _Label530;

        internal virtual System.Windows.Forms.Label Label530
        {
            get { return _Label530; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label530 = value; }
        }

        private System.Windows.Forms.Label _Label544;

        internal virtual System.Windows.Forms.Label Label544
        {
            get { return _Label544; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label544 = value; }
        }

        private System.Windows.Forms.Label _Label543;

        internal virtual System.Windows.Forms.Label Label543
        {
            get { return _Label543; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label543 = value; }
        }

        private System.Windows.Forms.Label _Label542;

        internal virtual System.Windows.Forms.Label Label542
        {
            get { return _Label542; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label542 = value; }
        }

        private System.Windows.Forms.TextBox _txtSur1015;

        internal virtual System.Windows.Forms.TextBox txtSur1015
        {
            get { return _txtSur1015; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_txtSur1015 = value; }
        }

        private System.Windows.Forms.TextBox _txtTaxPay115TD;

        internal virtual System.Windows.Forms.TextBox txtTaxPay115TD
        {
            get { return _txtTaxPay115TD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_txtTaxPay115TD = value; }
        }

        private System.Windows.Forms.Label _Label548;

        internal virtual System.Windows.Forms.Label Label548
        {
            get { return _Label548; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label548 = value; }
        }

        private System.Windows.Forms.TextBox _txtNetTaxpay115TD;
        internal virtual System.Windows.Forms.TextBox txtNetTaxpay115TD
        {
            get { return _txtNetTaxpay115TD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                {
                    System.EventHandler evh = new System.EventHandler(txtNetTaxpay115TD_TextChanged);
                    var tbf = _txtNetTaxpay115TD;
                    if (tbf != null)
                    {
                        tbf.TextChanged -= evh;
                    }
                    _txtNetTaxpay115TD = value;
                    tbf = _txtNetTaxpay115TD;
                    if (tbf != null)
                    {
                        tbf.TextChanged += evh;
                    }
                
                }
            }
        }

        private System.Windows.Forms.TextBox _txtNetRefund115TD;

        internal virtual System.Windows.Forms.TextBox txtNetRefund115TD
        {
            get { return _txtNetRefund115TD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_txtNetRefund115TD = value; }
        }

        private System.Windows.Forms.Label _Label546;

        internal virtual System.Windows.Forms.Label Label546
        {
            get { return _Label546; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label546 = value; }
        }

        private System.Windows.Forms.Label _Label545;

        internal virtual System.Windows.Forms.Label Label545
        {
            get { return _Label545; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label545 = value; }
        }

        private System.Windows.Forms.MaskedTextBox _txt115TD_9;

        internal virtual System.Windows.Forms.MaskedTextBox txt115TD_9
        {
            get { return _txt115TD_9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_txt115TD_9 = value; }
        }

        private System.Windows.Forms.CheckBox _chkprintdate;

        internal virtual System.Windows.Forms.CheckBox chkprintdate
        {
            get { return _chkprintdate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_chkprintdate = value; }
        }

        private System.Windows.Forms.CheckBox _ChkuploadITR;

        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
        {
            get { return _ChkuploadITR; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_ChkuploadITR = value; }
        }

        private System.Windows.Forms.Label _Label540;

        internal virtual System.Windows.Forms.Label Label540
        {
            get { return _Label540; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label540 = value; }
        }

        private System.Windows.Forms.Label _Label539;

        internal virtual System.Windows.Forms.Label Label539
        {
            get { return _Label539; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label539 = value; }
        }

        private System.Windows.Forms.Label _Label2;

        internal virtual System.Windows.Forms.Label Label2
        {
            get { return _Label2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label2 = value; }
        }

        private System.Windows.Forms.Label _Label541;

        internal virtual System.Windows.Forms.Label Label541
        {
            get { return _Label541; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label541 = value; }
        }

        private System.Windows.Forms.Label _Label547;

        internal virtual System.Windows.Forms.Label Label547
        {
            get { return _Label547; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label547 = value; }
        }

        private System.Windows.Forms.Label _Label549;

        internal virtual System.Windows.Forms.Label Label549
        {
            get { return _Label549; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label549 = value; }
        }

        private System.Windows.Forms.Label _Label550;

        internal virtual System.Windows.Forms.Label Label550
        {
            get { return _Label550; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label550 = value; }
        }

        private System.Windows.Forms.Label _Label551;

        internal virtual System.Windows.Forms.Label Label551
        {
            get { return _Label551; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label551 = value; }
        }

        private System.Windows.Forms.Label _Label552;

        internal virtual System.Windows.Forms.Label Label552
        {
            get { return _Label552; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label552 = value; }
        }

        private System.Windows.Forms.Label _Label553;

        internal virtual System.Windows.Forms.Label Label553
        {
            get { return _Label553; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_Label553 = value; }
        }

        private System.Windows.Forms.CheckBox _chkEditGCSetoff;

        internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff
        {
            get { return _chkEditGCSetoff; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_chkEditGCSetoff = value; }
        }

        private System.Windows.Forms.CheckBox _chkPDF;

        internal virtual System.Windows.Forms.CheckBox chkPDF
        {
            get { return _chkPDF; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {_chkPDF = value; }
        }
    }
}
