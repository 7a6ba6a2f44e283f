using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {
        private ComboBox _cboFreshRegGrantedUs12AA;
        internal virtual ComboBox cboFreshRegGrantedUs12AA
        {
            get { return _cboFreshRegGrantedUs12AA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboFreshRegGrantedUs12AA = value; }
        }

        private ComboBox _cboFreshRegSec12A;
        internal virtual ComboBox cboFreshRegSec12A
        {
            get { return _cboFreshRegSec12A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboFreshRegSec12A = value; }
        }

        private MaskedTextBox _mskDateOfChange;
        internal virtual MaskedTextBox mskDateOfChange
        {
            get { return _mskDateOfChange; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskDateOfChange = value; }
        }

        private ComboBox _cboChangeInActivitiesDuringYr;
        internal virtual ComboBox cboChangeInActivitiesDuringYr
        {
            get { return _cboChangeInActivitiesDuringYr; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboChangeInActivitiesDuringYr = value; }
        }

        private Label _Label707;
        internal virtual Label Label707
        {
            get { return _Label707; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label707 = value; }
        }

        private Label _Label706;
        internal virtual Label Label706
        {
            get { return _Label706; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label706 = value; }
        }

        private Label _Label705;
        internal virtual Label Label705
        {
            get { return _Label705; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label705 = value; }
        }

        private Label _Label704;
        internal virtual Label Label704
        {
            get { return _Label704; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label704 = value; }
        }

        private Label _Label690;
        internal virtual Label Label690
        {
            get { return _Label690; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label690 = value; }
        }

        private Label _Label681;
        internal virtual Label Label681
        {
            get { return _Label681; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label681 = value; }
        }

        private TextBox _txtUniqueNumNoticeUs;
        internal virtual TextBox txtUniqueNumNoticeUs
        {
            get { return _txtUniqueNumNoticeUs; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtUniqueNumNoticeUs = value; }
        }

        private Label _Label739;
        internal virtual Label Label739
        {
            get { return _Label739; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label739 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchjA2;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchjA2
        {
            get
            {
                return _sprSchjA2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj_sprSchjA2_Change = sprSchjA2_Change;
                FarPoint.Win.Spread.AdvanceEventHandler obj_sprSchjA2_Advance = sprSchjA2_Advance;
                System.Windows.Forms.MouseEventHandler obj_sprSchjA2_MouseDown = sprSchjA2_MouseDown;
                if (_sprSchjA2 != null)
                {
                    _sprSchjA2.Change -= obj_sprSchjA2_Change;
                    _sprSchjA2.Advance -= obj_sprSchjA2_Advance;
                    ((Control)_sprSchjA2).MouseDown -= obj_sprSchjA2_MouseDown;
                }

                _sprSchjA2 = value;
                if (_sprSchjA2 != null)
                {
                    _sprSchjA2.Change += obj_sprSchjA2_Change;
                    _sprSchjA2.Advance += obj_sprSchjA2_Advance;
                    ((Control)_sprSchjA2).MouseDown += obj_sprSchjA2_MouseDown;
                }
            }
        }

        private TextBox _txtSchJBTot;
        internal virtual TextBox txtSchJBTot
        {
            get { return _txtSchJBTot; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSchJBTot = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprschJB;

        internal virtual FarPoint.Win.Spread.FpSpread sprschJB
        {
            get
            {
                return _sprschJB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj_sprschJB_Change = sprschJB_Change;
                FarPoint.Win.Spread.AdvanceEventHandler obj_sprschJB_Advance = sprschJB_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj_sprschJB_ComboCloseUp = sprschJB_ComboCloseUp;
                System.Windows.Forms.MouseEventHandler obj_sprschJB_MouseDown = sprschJB_MouseDown;
                if (_sprschJB != null)
                {
                    _sprschJB.Change -= obj_sprschJB_Change;
                    _sprschJB.Advance -= obj_sprschJB_Advance;
                    _sprschJB.ComboCloseUp -= obj_sprschJB_ComboCloseUp;
                    ((Control)_sprschJB).MouseDown -= obj_sprschJB_MouseDown;
                }

                _sprschJB = value;
                if (_sprschJB != null)
                {
                    _sprschJB.Change += obj_sprschJB_Change;
                    _sprschJB.Advance += obj_sprschJB_Advance;
                    _sprschJB.ComboCloseUp += obj_sprschJB_ComboCloseUp;
                    ((Control)_sprschJB).MouseDown += obj_sprschJB_MouseDown;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprschJB_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprschJB_Sheet1
        {
            get { return _sprschJB_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprschJB_Sheet1 = value; }
        }

        private Label _Label756;
        internal virtual Label Label756
        {
            get { return _Label756; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label756 = value; }
        }

        private FarPoint.Win.Spread.SheetView _sprSchjA2_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSchjA2_Sheet1
        {
            get { return _sprSchjA2_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchjA2_Sheet1 = value; }
        }

        private TextBox _txtoutofdeemed;
        internal virtual TextBox txtoutofdeemed
        {
            get { return _txtoutofdeemed; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtoutofdeemed = value; }
        }

        private TextBox _txtAmtEalierAY;
        internal virtual TextBox txtAmtEalierAY
        {
            get { return _txtAmtEalierAY; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAmtEalierAY = value; }
        }

        private Label _Label740;
        internal virtual Label Label740
        {
            get { return _Label740; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label740 = value; }
        }

        private TabPage _TabPage16;
        internal virtual TabPage TabPage16
        {
            get { return _TabPage16; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage16 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprBalanceSheet;

        internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet
        {
            get
            {
                return _sprBalanceSheet;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler obj_sprBalanceSheet_ButtonClicked = sprBalanceSheet_ButtonClicked;
                if (_sprBalanceSheet != null)
                {
                    _sprBalanceSheet.ButtonClicked -= obj_sprBalanceSheet_ButtonClicked;
                }

                _sprBalanceSheet = value;
                if (_sprBalanceSheet != null)
                {
                    _sprBalanceSheet.ButtonClicked += obj_sprBalanceSheet_ButtonClicked;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBalanceSheet_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
        {
            get { return _sprBalanceSheet_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBalanceSheet_Sheet1 = value; }
        }

        private Label _lblBS;
        internal virtual Label lblBS
        {
            get { return _lblBS; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblBS = value; }
        }

        private TextBox _txtCorpusFundDonationUS80G2b;

        internal virtual TextBox txtCorpusFundDonationUS80G2b
        {
            get
            {
                return _txtCorpusFundDonationUS80G2b;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj_txtCorpusFundDonationUS80G2b_TextChanged = txtCorpusFundDonationUS80G2b_TextChanged;
                if (_txtCorpusFundDonationUS80G2b != null)
                {
                    _txtCorpusFundDonationUS80G2b.TextChanged -= obj_txtCorpusFundDonationUS80G2b_TextChanged;
                }

                _txtCorpusFundDonationUS80G2b = value;
                if (_txtCorpusFundDonationUS80G2b != null)
                {
                    _txtCorpusFundDonationUS80G2b.TextChanged += obj_txtCorpusFundDonationUS80G2b_TextChanged;
                }
            }
        }

        private Label _Label742;
        internal virtual Label Label742
        {
            get { return _Label742; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label742 = value; }
        }

        private Label _Label741;
        internal virtual Label Label741
        {
            get { return _Label741; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label741 = value; }
        }

        private TextBox _txtCorpusFundDonation;

        internal virtual TextBox txtCorpusFundDonation
        {
            get
            {
                return _txtCorpusFundDonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj_txtCorpusFundDonation_TextChanged = txtCorpusFundDonation_TextChanged;
                if (_txtCorpusFundDonation != null)
                {
                    _txtCorpusFundDonation.TextChanged -= obj_txtCorpusFundDonation_TextChanged;
                    _txtCorpusFundDonation.TextChanged -= txtTotalContriFund_TextChanged;
                }

                _txtCorpusFundDonation = value;
                if (_txtCorpusFundDonation != null)
                {
                    _txtCorpusFundDonation.TextChanged += obj_txtCorpusFundDonation_TextChanged;
                    _txtCorpusFundDonation.TextChanged += txtTotalContriFund_TextChanged;
                }
            }
        }

        private TextBox _txtFCorpusFundDonation;

        internal virtual TextBox txtFCorpusFundDonation
        {
            get
            {
                return _txtFCorpusFundDonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj_txtFOtherThanCorpusFund_TextChanged = txtFOtherThanCorpusFund_TextChanged;
                if (_txtFCorpusFundDonation != null)
                {
                    _txtFCorpusFundDonation.TextChanged -= obj_txtFOtherThanCorpusFund_TextChanged;
                    _txtFCorpusFundDonation.TextChanged -= txtTotalContriFund_TextChanged;
                }

                _txtFCorpusFundDonation = value;
                if (_txtFCorpusFundDonation != null)
                {
                    _txtFCorpusFundDonation.TextChanged += obj_txtFOtherThanCorpusFund_TextChanged;
                    _txtFCorpusFundDonation.TextChanged += txtTotalContriFund_TextChanged;
                }
            }
        }

        private Label _Label744;
        internal virtual Label Label744
        {
            get { return _Label744; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label744 = value; }
        }

        private TextBox _txtFCorpusFundDonationUS80G2b;

        internal virtual TextBox txtFCorpusFundDonationUS80G2b
        {
            get
            {
                return _txtFCorpusFundDonationUS80G2b;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj_txtFCorpusFundDonationOther80G2b_TextChanged = txtFCorpusFundDonationOther80G2b_TextChanged;
                if (_txtFCorpusFundDonationUS80G2b != null)
                {
                    _txtFCorpusFundDonationUS80G2b.TextChanged -= obj_txtFCorpusFundDonationOther80G2b_TextChanged;
                }

                _txtFCorpusFundDonationUS80G2b = value;
                if (_txtFCorpusFundDonationUS80G2b != null)
                {
                    _txtFCorpusFundDonationUS80G2b.TextChanged += obj_txtFCorpusFundDonationOther80G2b_TextChanged;
                }
            }
        }

        private Label _Label569;
        internal virtual Label Label569
        {
            get { return _Label569; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label569 = value; }
        }

        private Label _Label743;
        internal virtual Label Label743
        {
            get { return _Label743; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label743 = value; }
        }

        private TabPage _TabPage21;
        internal virtual TabPage TabPage21
        {
            get { return _TabPage21; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage21 = value; }
        }

        private TabPage _TabPage26;
        internal virtual TabPage TabPage26
        {
            get { return _TabPage26; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage26 = value; }
        }

        private TextBox _txtTotalCGSTCG;
        internal virtual TextBox txtTotalCGSTCG
        {
            get { return _txtTotalCGSTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalCGSTCG = value; }
        }

        private Label _Label754;
        internal virtual Label Label754
        {
            get { return _Label754; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label754 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
        {
            get
            {
                return _sprSTCGLand;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler obj_sprSTCGLand_ButtonClicked = sprSTCGLand_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler obj_sprSTCGLand_Change = sprSTCGLand_Change;
                if (_sprSTCGLand != null)
                {
                    _sprSTCGLand.ButtonClicked -= obj_sprSTCGLand_ButtonClicked;
                    _sprSTCGLand.Change -= obj_sprSTCGLand_Change;
                }

                _sprSTCGLand = value;
                if (_sprSTCGLand != null)
                {
                    _sprSTCGLand.ButtonClicked += obj_sprSTCGLand_ButtonClicked;
                    _sprSTCGLand.Change += obj_sprSTCGLand_Change;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
        {
            get { return _sprSTCGLand_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSTCGLand_Sheet1 = value; }
        }

        private Label _Label632;
        internal virtual Label Label632
        {
            get { return _Label632; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label632 = value; }
        }

        private Panel _pnlSTCG4;
        internal virtual Panel pnlSTCG4
        {
            get { return _pnlSTCG4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _pnlSTCG4 = value; }
        }

        private TextBox _txtTotalSTCGDTAA;
        internal virtual TextBox txtTotalSTCGDTAA
        {
            get { return _txtTotalSTCGDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalSTCGDTAA = value; }
        }

        private Label _Label752;
        internal virtual Label Label752
        {
            get { return _Label752; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label752 = value; }
        }

        private TextBox _txtSTCGSpecialRateIndiaDTAA;
        internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get { return _txtSTCGSpecialRateIndiaDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSTCGSpecialRateIndiaDTAA = value; }
        }

        private TextBox _txtSTCGNotChargeableToTaxDTAA;
        internal virtual TextBox txtSTCGNotChargeableToTaxDTAA
        {
            get { return _txtSTCGNotChargeableToTaxDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSTCGNotChargeableToTaxDTAA = value; }
        }

        private Label _Label753;
        internal virtual Label Label753
        {
            get { return _Label753; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label753 = value; }
        }

        private Label _Label755;
        internal virtual Label Label755
        {
            get { return _Label755; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label755 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprSTCG4;

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
        {
            get
            {
                return _sprSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler obj_sprSTCG4_ComboCloseUp = sprSTCG4_ComboCloseUp;
                if (_sprSTCG4 != null)
                {
                    _sprSTCG4.ComboCloseUp -= obj_sprSTCG4_ComboCloseUp;
                }

                _sprSTCG4 = value;
                if (_sprSTCG4 != null)
                {
                    _sprSTCG4.ComboCloseUp += obj_sprSTCG4_ComboCloseUp;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSTCG4_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
        {
            get { return _sprSTCG4_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSTCG4_Sheet1 = value; }
        }

        private Button _btnSTCG4;

        internal virtual Button btnSTCG4
        {
            get
            {
                return _btnSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj_btnSTCG4_Click = btnSTCG4_Click;
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click -= obj_btnSTCG4_Click;
                }

                _btnSTCG4 = value;
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click += obj_btnSTCG4_Click;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSTCG;

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
        {
            get
            {
                return _sprSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler obj_sprSTCG_ButtonClicked = sprSTCG_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler obj_sprSTCG_Change = sprSTCG_Change;
                if (_sprSTCG != null)
                {
                    _sprSTCG.ButtonClicked -= obj_sprSTCG_ButtonClicked;
                    _sprSTCG.Change -= obj_sprSTCG_Change;
                }

                _sprSTCG = value;
                if (_sprSTCG != null)
                {
                    _sprSTCG.ButtonClicked += obj_sprSTCG_ButtonClicked;
                    _sprSTCG.Change += obj_sprSTCG_Change;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSTCG_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
        {
            get { return _sprSTCG_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSTCG_Sheet1 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
        {
            get
            {
                return _sprLTCGLand;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj_sprLTCGLand_Change = sprLTCGLand_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj_sprLTCGLand_ButtonClicked = sprLTCGLand_ButtonClicked;
                if (_sprLTCGLand != null)
                {
                    _sprLTCGLand.Change -= obj_sprLTCGLand_Change;
                    _sprLTCGLand.ButtonClicked -= obj_sprLTCGLand_ButtonClicked;
                }

                _sprLTCGLand = value;
                if (_sprLTCGLand != null)
                {
                    _sprLTCGLand.Change += obj_sprLTCGLand_Change;
                    _sprLTCGLand.ButtonClicked += obj_sprLTCGLand_ButtonClicked;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
        {
            get { return _sprLTCGLand_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprLTCGLand_Sheet1 = value; }
        }

        private Label _Label749;
        internal virtual Label Label749
        {
            get { return _Label749; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label749 = value; }
        }
    }
}
