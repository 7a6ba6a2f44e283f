using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {

        internal virtual TextBox txtTotLTCGBF23July
        {
            get
            {
                return _txtTotLTCGBF23July;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotLTCGBF23July_TextChanged;
                TextBox txtTotLTCGBF23July = _txtTotLTCGBF23July;
                if (txtTotLTCGBF23July != null)
                {
                    txtTotLTCGBF23July.TextChanged -= value2;
                }

                _txtTotLTCGBF23July = value;
                txtTotLTCGBF23July = _txtTotLTCGBF23July;
                if (txtTotLTCGBF23July != null)
                {
                    txtTotLTCGBF23July.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label573
        {
            get
            {
                return _Label573;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label573 = value;
            }
        }

        internal virtual Label Label572
        {
            get
            {
                return _Label572;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label572 = value;
            }
        }

        internal virtual Label Label568
        {
            get
            {
                return _Label568;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label568 = value;
            }
        }

        internal virtual Label Label427
        {
            get
            {
                return _Label427;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label427 = value;
            }
        }

        internal virtual Label Label574
        {
            get
            {
                return _Label574;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label574 = value;
            }
        }

        internal virtual Label Label575
        {
            get
            {
                return _Label575;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label575 = value;
            }
        }

        internal virtual Label Label578
        {
            get
            {
                return _Label578;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label578 = value;
            }
        }

        internal virtual Label Label577
        {
            get
            {
                return _Label577;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label577 = value;
            }
        }

        internal virtual Label Label576
        {
            get
            {
                return _Label576;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label576 = value;
            }
        }

        internal virtual TextBox txtTot112A
        {
            get
            {
                return _txtTot112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot112A = value;
            }
        }

        internal virtual TextBox txtTot112AAft23July
        {
            get
            {
                return _txtTot112AAft23July;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot112AAft23July = value;
            }
        }

        internal virtual TextBox txtTot112ABef23July
        {
            get
            {
                return _txtTot112ABef23July;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot112ABef23July = value;
            }
        }

        internal virtual Label Label579
        {
            get
            {
                return _Label579;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label579 = value;
            }
        }

        internal virtual Label Label580
        {
            get
            {
                return _Label580;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label580 = value;
            }
        }

        internal virtual Label Label581
        {
            get
            {
                return _Label581;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label581 = value;
            }
        }

        internal virtual TextBox txtTot115AD
        {
            get
            {
                return _txtTot115AD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot115AD = value;
            }
        }

        internal virtual TextBox txtTot115ADAft23July
        {
            get
            {
                return _txtTot115ADAft23July;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot115ADAft23July = value;
            }
        }

        internal virtual TextBox txtTot115ADBef23July
        {
            get
            {
                return _txtTot115ADBef23July;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot115ADBef23July = value;
            }
        }

        internal virtual Label Label582
        {
            get
            {
                return _Label582;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label582 = value;
            }
        }

        internal virtual TextBox txtDividend22f
        {
            get
            {
                return _txtDividend22f;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtDividendOthThan22e_TextChanged;
                TextBox txtDividend22f = _txtDividend22f;
                if (txtDividend22f != null)
                {
                    txtDividend22f.TextChanged -= value2;
                }

                _txtDividend22f = value;
                txtDividend22f = _txtDividend22f;
                if (txtDividend22f != null)
                {
                    txtDividend22f.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label583
        {
            get
            {
                return _Label583;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label583 = value;
            }
        }

        internal virtual Label Label584
        {
            get
            {
                return _Label584;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label584 = value;
            }
        }

        internal virtual ComboBox cboNewtax115BAEYes
        {
            get
            {
                return _cboNewtax115BAEYes;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboNewtax115BAEYes = value;
            }
        }

        internal virtual Label Label585
        {
            get
            {
                return _Label585;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label585 = value;
            }
        }

        internal virtual ComboBox cboNewtax115BAENo
        {
            get
            {
                return _cboNewtax115BAENo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboNewtax115BAENo = value;
            }
        }

        internal virtual Label Label586
        {
            get
            {
                return _Label586;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label586 = value;
            }
        }

        internal virtual TextBox txtTotalLTCGImmblPrprty
        {
            get
            {
                return _txtTotalLTCGImmblPrprty;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCGImmblPrprty = value;
            }
        }

        internal virtual Label Label498
        {
            get
            {
                return _Label498;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label498 = value;
            }
        }

        internal virtual TextBox txttotHPInt
        {
            get
            {
                return _txttotHPInt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txttotHPInt = value;
            }
        }

        internal virtual Label Label499
        {
            get
            {
                return _Label499;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label499 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest
        {
            get
            {
                return _sprHPInterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprHPInterest_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value3 = sprHPInterest_Advance;
                MouseEventHandler value4 = sprHPInterest_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprHPInterest;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.Advance -= value3;
                    fpSpread.MouseDown -= value4;
                }

                _sprHPInterest = value;
                fpSpread = _sprHPInterest;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.Advance += value3;
                    fpSpread.MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
        {
            get
            {
                return _sprHPInterest_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprHPInterest_Sheet1 = value;
            }
        }

        internal virtual Label Label587
        {
            get
            {
                return _Label587;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label587 = value;
            }
        }

        internal virtual LinkLabel LinkLabel1
        {
            get
            {
                return _LinkLabel1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                LinkLabelLinkClickedEventHandler value2 = LinkLabel1_LinkClicked;
                LinkLabel linkLabel = _LinkLabel1;
                if (linkLabel != null)
                {
                    linkLabel.LinkClicked -= value2;
                }

                _LinkLabel1 = value;
                linkLabel = _LinkLabel1;
                if (linkLabel != null)
                {
                    linkLabel.LinkClicked += value2;
                }
            }
        }

        internal virtual LinkLabel LinkRefBFLA
        {
            get
            {
                return _LinkRefBFLA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                LinkLabelLinkClickedEventHandler value2 = LinkRefBFLA_LinkClicked;
                LinkLabel linkRefBFLA = _LinkRefBFLA;
                if (linkRefBFLA != null)
                {
                    linkRefBFLA.LinkClicked -= value2;
                }

                _LinkRefBFLA = value;
                linkRefBFLA = _LinkRefBFLA;
                if (linkRefBFLA != null)
                {
                    linkRefBFLA.LinkClicked += value2;
                }
            }
        }

        internal virtual ComboBox cboSec115UB
        {
            get
            {
                return _cboSec115UB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = cboSec115UB_SelectedIndexChanged;
                ComboBox cboSec115UB = _cboSec115UB;
                if (cboSec115UB != null)
                {
                    cboSec115UB.SelectedIndexChanged -= value2;
                }

                _cboSec115UB = value;
                cboSec115UB = _cboSec115UB;
                if (cboSec115UB != null)
                {
                    cboSec115UB.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual GroupBox PanelNewTR
        {
            get
            {
                return _PanelNewTR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _PanelNewTR = value;
            }
        }

        internal virtual CheckBox ChkManual
        {
            get
            {
                return _ChkManual;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ChkManual = value;
            }
        }
    }
}
