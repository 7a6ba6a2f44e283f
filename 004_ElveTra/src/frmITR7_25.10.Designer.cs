using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {

        private ComboBox _cboFreshRegGrantedUs12AA;

        internal virtual ComboBox cboFreshRegGrantedUs12AA
        {
            get
            {
                return _cboFreshRegGrantedUs12AA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboFreshRegGrantedUs12AA = value;
            }
        }

        private ComboBox _cboFreshRegSec12A;

        internal virtual ComboBox cboFreshRegSec12A
        {
            get
            {
                return _cboFreshRegSec12A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboFreshRegSec12A = value;
            }
        }

        private MaskedTextBox _mskDateOfChange;

        internal virtual MaskedTextBox mskDateOfChange
        {
            get
            {
                return _mskDateOfChange;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDateOfChange = value;
            }
        }

        private ComboBox _cboChangeInActivitiesDuringYr;

        internal virtual ComboBox cboChangeInActivitiesDuringYr
        {
            get
            {
                return _cboChangeInActivitiesDuringYr;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboChangeInActivitiesDuringYr = value;
            }
        }

        private Label _Label707;

        internal virtual Label Label707
        {
            get
            {
                return _Label707;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label707 = value;
            }
        }

        private Label _Label706;

        internal virtual Label Label706
        {
            get
            {
                return _Label706;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label706 = value;
            }
        }

        private Label _Label705;

        internal virtual Label Label705
        {
            get
            {
                return _Label705;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label705 = value;
            }
        }

        private Label _Label704;

        internal virtual Label Label704
        {
            get
            {
                return _Label704;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label704 = value;
            }
        }

        private Label _Label690;

        internal virtual Label Label690
        {
            get
            {
                return _Label690;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label690 = value;
            }
        }

        private Label _Label681;

        internal virtual Label Label681
        {
            get
            {
                return _Label681;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label681 = value;
            }
        }

        private TextBox _txtUniqueNumNoticeUs;

        internal virtual TextBox txtUniqueNumNoticeUs
        {
            get
            {
                return _txtUniqueNumNoticeUs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUniqueNumNoticeUs = value;
            }
        }

        private Label _Label739;

        internal virtual Label Label739
        {
            get
            {
                return _Label739;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label739 = value;
            }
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
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(sprSchjA2_Change);
                AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(sprSchjA2_Advance);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(sprSchjA2_MouseDown);
                if (this._sprSchjA2 is object)
                {
                    this._sprSchjA2.Change -= changeEventHandler;
                    _sprSchjA2.Advance -= advanceEventHandler;
                    ((Control)_sprSchjA2).MouseDown -= mouseEventHandler;
                }

                this._sprSchjA2 = value;
                if (this._sprSchjA2 is object)
                {
                    _sprSchjA2.Change += changeEventHandler;
                    _sprSchjA2.Advance += advanceEventHandler;
                    ((Control)_sprSchjA2).MouseDown += mouseEventHandler;
                }
            }
        }

        private TextBox _txtSchJBTot;

        internal virtual TextBox txtSchJBTot
        {
            get
            {
                return _txtSchJBTot;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchJBTot = value;
            }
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
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(sprschJB_Change);
                AdvanceEventHandler advanceEventHandler = new AdvanceEventHandler(sprschJB_Advance);
                EditorNotifyEventHandler editorNotifyEventHandler = new EditorNotifyEventHandler(sprschJB_ComboCloseUp);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(sprschJB_MouseDown);
                if (this._sprschJB is object)
                {
                    this._sprschJB.Change -= changeEventHandler;
                    _sprschJB.Advance -= advanceEventHandler;
                    _sprschJB.ComboCloseUp -= editorNotifyEventHandler;
                    ((Control)_sprschJB).MouseDown -= mouseEventHandler;
                }

                this._sprschJB = value;
                if (this._sprschJB is object)
                {
                    _sprschJB.Change += changeEventHandler;
                    _sprschJB.Advance += advanceEventHandler;
                    _sprschJB.ComboCloseUp += editorNotifyEventHandler;
                    ((Control)_sprschJB).MouseDown += mouseEventHandler;

                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprschJB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprschJB_Sheet1
        {
            get
            {
                return _sprschJB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprschJB_Sheet1 = value;
            }
        }

        private Label _Label756;

        internal virtual Label Label756
        {
            get
            {
                return _Label756;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label756 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchjA2_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchjA2_Sheet1
        {
            get
            {
                return _sprSchjA2_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchjA2_Sheet1 = value;
            }
        }

        private TextBox _txtoutofdeemed;

        internal virtual TextBox txtoutofdeemed
        {
            get
            {
                return _txtoutofdeemed;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtoutofdeemed = value;
            }
        }

        private TextBox _txtAmtEalierAY;

        internal virtual TextBox txtAmtEalierAY
        {
            get
            {
                return _txtAmtEalierAY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAmtEalierAY = value;
            }
        }

        private Label _Label740;

        internal virtual Label Label740
        {
            get
            {
                return _Label740;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label740 = value;
            }
        }

        private TabPage _TabPage16;

        internal virtual TabPage TabPage16
        {
            get
            {
                return _TabPage16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage16 = value;
            }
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
                EditorNotifyEventHandler editorNotifyEventHandler = new EditorNotifyEventHandler(sprBalanceSheet_ButtonClicked);
                if (this._sprBalanceSheet is object)
                {
                    this._sprBalanceSheet.ButtonClicked -= editorNotifyEventHandler;
                }

                this._sprBalanceSheet = value;
                if (this._sprBalanceSheet is object)
                {
                    this._sprBalanceSheet.ButtonClicked += editorNotifyEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBalanceSheet_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
        {
            get
            {
                return _sprBalanceSheet_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBalanceSheet_Sheet1 = value;
            }
        }

        private Label _lblBS;

        internal virtual Label lblBS
        {
            get
            {
                return _lblBS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblBS = value;
            }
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
                EventHandler eventHandler = new EventHandler(txtCorpusFundDonationUS80G2b_TextChanged);
                if (this._txtCorpusFundDonationUS80G2b is object)
                {
                    this._txtCorpusFundDonationUS80G2b.TextChanged -= eventHandler;
                }

                this._txtCorpusFundDonationUS80G2b = value;
                if (this._txtCorpusFundDonationUS80G2b is object)
                {
                    this._txtCorpusFundDonationUS80G2b.TextChanged += eventHandler;
                }
            }
        }

        private Label _Label742;

        internal virtual Label Label742
        {
            get
            {
                return _Label742;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label742 = value;
            }
        }

        private Label _Label741;

        internal virtual Label Label741
        {
            get
            {
                return _Label741;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label741 = value;
            }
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
                EventHandler eventHandler = new EventHandler(txtCorpusFundDonation_TextChanged);
                EventHandler eventHandler1 = new EventHandler(txtTotalContriFund_TextChanged);
                if (this._txtCorpusFundDonation is object)
                {
                    this._txtCorpusFundDonation.TextChanged -= eventHandler;
                    this._txtCorpusFundDonation.TextChanged -= eventHandler1;
                }

                this._txtCorpusFundDonation = value;
                if (this._txtCorpusFundDonation is object)
                {
                    this._txtCorpusFundDonation.TextChanged += eventHandler;
                    this._txtCorpusFundDonation.TextChanged += eventHandler1;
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
                EventHandler eventHandler = new EventHandler(txtFOtherThanCorpusFund_TextChanged);
                EventHandler eventHandler1 = new EventHandler(txtTotalContriFund_TextChanged);
                if (this._txtFCorpusFundDonation is object)
                {
                    this._txtFCorpusFundDonation.TextChanged -= eventHandler;
                    this._txtFCorpusFundDonation.TextChanged -= eventHandler1;
                }

                this._txtFCorpusFundDonation = value;
                if (this._txtFCorpusFundDonation is object)
                {
                    this._txtFCorpusFundDonation.TextChanged += eventHandler;
                    this._txtFCorpusFundDonation.TextChanged += eventHandler1;
                }
            }
        }

        private Label _Label744;

        internal virtual Label Label744
        {
            get
            {
                return _Label744;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label744 = value;
            }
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
                EventHandler eventHandler = new EventHandler(txtFCorpusFundDonationOther80G2b_TextChanged);
                if (this._txtFCorpusFundDonationUS80G2b is object)
                {
                    this._txtFCorpusFundDonationUS80G2b.TextChanged -= eventHandler;
                }

                this._txtFCorpusFundDonationUS80G2b = value;
                if (this._txtFCorpusFundDonationUS80G2b is object)
                {
                    this._txtFCorpusFundDonationUS80G2b.TextChanged += eventHandler;
                }
            }
        }

        private Label _Label569;

        internal virtual Label Label569
        {
            get
            {
                return _Label569;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label569 = value;
            }
        }

        private Label _Label743;

        internal virtual Label Label743
        {
            get
            {
                return _Label743;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label743 = value;
            }
        }

        private TabPage _TabPage21;

        internal virtual TabPage TabPage21
        {
            get
            {
                return _TabPage21;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage21 = value;
            }
        }

        private TabPage _TabPage26;

        internal virtual TabPage TabPage26
        {
            get
            {
                return _TabPage26;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage26 = value;
            }
        }

        private TextBox _txtTotalCGSTCG;

        internal virtual TextBox txtTotalCGSTCG
        {
            get
            {
                return _txtTotalCGSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalCGSTCG = value;
            }
        }

        private Label _Label754;

        internal virtual Label Label754
        {
            get
            {
                return _Label754;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label754 = value;
            }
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
                EditorNotifyEventHandler editorNotifyEventHandler = new EditorNotifyEventHandler(sprSTCGLand_ButtonClicked);
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(sprSTCGLand_Change);
                if (this._sprSTCGLand is object)
                {
                    this._sprSTCGLand.ButtonClicked -= editorNotifyEventHandler;
                    _sprSTCGLand.Change -= changeEventHandler;
                }

                this._sprSTCGLand = value;
                if (this._sprSTCGLand is object)
                {
                    _sprSTCGLand.ButtonClicked += editorNotifyEventHandler;
                    _sprSTCGLand.Change += changeEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
        {
            get
            {
                return _sprSTCGLand_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCGLand_Sheet1 = value;
            }
        }

        private Label _Label632;

        internal virtual Label Label632
        {
            get
            {
                return _Label632;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label632 = value;
            }
        }

        private Panel _pnlSTCG4;

        internal virtual Panel pnlSTCG4
        {
            get
            {
                return _pnlSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlSTCG4 = value;
            }
        }

        private TextBox _txtTotalSTCGDTAA;

        internal virtual TextBox txtTotalSTCGDTAA
        {
            get
            {
                return _txtTotalSTCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalSTCGDTAA = value;
            }
        }

        private Label _Label752;

        internal virtual Label Label752
        {
            get
            {
                return _Label752;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label752 = value;
            }
        }

        private TextBox _txtSTCGSpecialRateIndiaDTAA;

        internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get
            {
                return _txtSTCGSpecialRateIndiaDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGSpecialRateIndiaDTAA = value;
            }
        }

        private TextBox _txtSTCGNotChargeableToTaxDTAA;

        internal virtual TextBox txtSTCGNotChargeableToTaxDTAA
        {
            get
            {
                return _txtSTCGNotChargeableToTaxDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGNotChargeableToTaxDTAA = value;
            }
        }

        private Label _Label753;

        internal virtual Label Label753
        {
            get
            {
                return _Label753;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label753 = value;
            }
        }

        private Label _Label755;

        internal virtual Label Label755
        {
            get
            {
                return _Label755;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label755 = value;
            }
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
                EditorNotifyEventHandler editorNotifyEventHandler = new EditorNotifyEventHandler(sprSTCG4_ComboCloseUp);
                if (this._sprSTCG4 is object)
                {
                    this._sprSTCG4.ComboCloseUp -= editorNotifyEventHandler;
                }

                this._sprSTCG4 = value;
                if (this._sprSTCG4 is object)
                {
                    this._sprSTCG4.ComboCloseUp += editorNotifyEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSTCG4_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
        {
            get
            {
                return _sprSTCG4_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG4_Sheet1 = value;
            }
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
                EventHandler eventHandler = new EventHandler(btnSTCG4_Click);
                if (this._btnSTCG4 is object)
                {
                    this._btnSTCG4.Click -= eventHandler;
                }

                this._btnSTCG4 = value;
                if (this._btnSTCG4 is object)
                {
                    this._btnSTCG4.Click += eventHandler;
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
                EditorNotifyEventHandler editorNotifyEventHandler = new EditorNotifyEventHandler(sprSTCG_ButtonClicked);
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(sprSTCG_Change);
                if (this._sprSTCG is object)
                {
                    this._sprSTCG.ButtonClicked -= editorNotifyEventHandler;
                    _sprSTCG.Change -= changeEventHandler;
                }

                this._sprSTCG = value;
                if (this._sprSTCG is object)
                {
                    _sprSTCG.ButtonClicked += editorNotifyEventHandler;
                    _sprSTCG.Change += changeEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSTCG_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
        {
            get
            {
                return _sprSTCG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG_Sheet1 = value;
            }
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
                ChangeEventHandler changeEventHandler = new ChangeEventHandler(sprLTCGLand_Change);
                EditorNotifyEventHandler editorNotifyEventHandler = new EditorNotifyEventHandler(sprLTCGLand_ButtonClicked);
                if (this._sprLTCGLand is object)
                {
                    this._sprLTCGLand.Change -= changeEventHandler;
                    _sprLTCGLand.ButtonClicked -= editorNotifyEventHandler;
                }

                this._sprLTCGLand = value;
                if (this._sprLTCGLand is object)
                {
                    _sprLTCGLand.Change += changeEventHandler;
                    _sprLTCGLand.ButtonClicked += editorNotifyEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
        {
            get
            {
                return _sprLTCGLand_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGLand_Sheet1 = value;
            }
        }

        private Label _Label749;

        internal virtual Label Label749
        {
            get
            {
                return _Label749;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label749 = value;
            }
        }


    }
}
