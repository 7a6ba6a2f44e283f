using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using ElveTra;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        [System.Runtime.CompilerServices.AccessedThroughProperty("cboFreshRegGrantedUs12AA")]
        private System.Windows.Forms.ComboBox _cboFreshRegGrantedUs12AA;

        internal virtual System.Windows.Forms.ComboBox cboFreshRegGrantedUs12AA
        {
            get
            {
                return _cboFreshRegGrantedUs12AA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboFreshRegGrantedUs12AA = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("cboFreshRegSec12A")]
        private System.Windows.Forms.ComboBox _cboFreshRegSec12A;

        internal virtual System.Windows.Forms.ComboBox cboFreshRegSec12A
        {
            get
            {
                return _cboFreshRegSec12A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboFreshRegSec12A = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("mskDateOfChange")]
        private System.Windows.Forms.MaskedTextBox _mskDateOfChange;

        internal virtual System.Windows.Forms.MaskedTextBox mskDateOfChange
        {
            get
            {
                return _mskDateOfChange;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskDateOfChange = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("cboChangeInActivitiesDuringYr")]
        private System.Windows.Forms.ComboBox _cboChangeInActivitiesDuringYr;

        internal virtual System.Windows.Forms.ComboBox cboChangeInActivitiesDuringYr
        {
            get
            {
                return _cboChangeInActivitiesDuringYr;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboChangeInActivitiesDuringYr = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label707")]
        private System.Windows.Forms.Label _Label707;

        internal virtual System.Windows.Forms.Label Label707
        {
            get
            {
                return _Label707;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label707 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label706")]
        private System.Windows.Forms.Label _Label706;

        internal virtual System.Windows.Forms.Label Label706
        {
            get
            {
                return _Label706;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label706 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label705")]
        private System.Windows.Forms.Label _Label705;

        internal virtual System.Windows.Forms.Label Label705
        {
            get
            {
                return _Label705;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label705 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label704")]
        private System.Windows.Forms.Label _Label704;

        internal virtual System.Windows.Forms.Label Label704
        {
            get
            {
                return _Label704;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label704 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label690")]
        private System.Windows.Forms.Label _Label690;

        internal virtual System.Windows.Forms.Label Label690
        {
            get
            {
                return _Label690;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label690 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label681")]
        private System.Windows.Forms.Label _Label681;

        internal virtual System.Windows.Forms.Label Label681
        {
            get
            {
                return _Label681;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label681 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtUniqueNumNoticeUs")]
        private System.Windows.Forms.TextBox _txtUniqueNumNoticeUs;

        internal virtual System.Windows.Forms.TextBox txtUniqueNumNoticeUs
        {
            get
            {
                return _txtUniqueNumNoticeUs;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUniqueNumNoticeUs = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label739")]
        private System.Windows.Forms.Label _Label739;

        internal virtual System.Windows.Forms.Label Label739
        {
            get
            {
                return _Label739;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label739 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSchjA2")]
        private FarPoint.Win.Spread.FpSpread _sprSchjA2;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchjA2
        {
            get
            {
                return _sprSchjA2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler withEventsField_sprSchjA2_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprSchjA2_Change);
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField_sprSchjA2_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchjA2_Advance);
                System.Windows.Forms.MouseEventHandler withEventsField_sprSchjA2_MouseDown = new System.Windows.Forms.MouseEventHandler(sprSchjA2_MouseDown);
                if (_sprSchjA2 != null)
                {
                    _sprSchjA2.Change -= withEventsField_sprSchjA2_Change;
                    _sprSchjA2.Advance -= withEventsField_sprSchjA2_Advance;
                    _sprSchjA2.MouseDown -= withEventsField_sprSchjA2_MouseDown;
                }

                _sprSchjA2 = value;
                if (_sprSchjA2 != null)
                {
                    _sprSchjA2.Change += withEventsField_sprSchjA2_Change;
                    _sprSchjA2.Advance += withEventsField_sprSchjA2_Advance;
                    _sprSchjA2.MouseDown += withEventsField_sprSchjA2_MouseDown;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSchJBTot")]
        private System.Windows.Forms.TextBox _txtSchJBTot;

        internal virtual System.Windows.Forms.TextBox txtSchJBTot
        {
            get
            {
                return _txtSchJBTot;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSchJBTot = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprschJB")]
        private FarPoint.Win.Spread.FpSpread _sprschJB;

        internal virtual FarPoint.Win.Spread.FpSpread sprschJB
        {
            get
            {
                return _sprschJB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler withEventsField_sprschJB_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprschJB_Change);
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField_sprschJB_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprschJB_Advance);
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprschJB_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprschJB_ComboCloseUp);
                System.Windows.Forms.MouseEventHandler withEventsField_sprschJB_MouseDown = new System.Windows.Forms.MouseEventHandler(sprschJB_MouseDown);
                if (_sprschJB != null)
                {
                    _sprschJB.Change -= withEventsField_sprschJB_Change;
                    _sprschJB.Advance -= withEventsField_sprschJB_Advance;
                    _sprschJB.ComboCloseUp -= withEventsField_sprschJB_ComboCloseUp;
                    _sprschJB.MouseDown -= withEventsField_sprschJB_MouseDown;
                }

                _sprschJB = value;
                if (_sprschJB != null)
                {
                    _sprschJB.Change += withEventsField_sprschJB_Change;
                    _sprschJB.Advance += withEventsField_sprschJB_Advance;
                    _sprschJB.ComboCloseUp += withEventsField_sprschJB_ComboCloseUp;
                    _sprschJB.MouseDown += withEventsField_sprschJB_MouseDown;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprschJB_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprschJB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprschJB_Sheet1
        {
            get
            {
                return _sprschJB_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprschJB_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label756")]
        private System.Windows.Forms.Label _Label756;

        internal virtual System.Windows.Forms.Label Label756
        {
            get
            {
                return _Label756;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label756 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSchjA2_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSchjA2_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchjA2_Sheet1
        {
            get
            {
                return _sprSchjA2_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchjA2_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtoutofdeemed")]
        private System.Windows.Forms.TextBox _txtoutofdeemed;

        internal virtual System.Windows.Forms.TextBox txtoutofdeemed
        {
            get
            {
                return _txtoutofdeemed;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtoutofdeemed = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAmtEalierAY")]
        private System.Windows.Forms.TextBox _txtAmtEalierAY;

        internal virtual System.Windows.Forms.TextBox txtAmtEalierAY
        {
            get
            {
                return _txtAmtEalierAY;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAmtEalierAY = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label740")]
        private System.Windows.Forms.Label _Label740;

        internal virtual System.Windows.Forms.Label Label740
        {
            get
            {
                return _Label740;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label740 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage16")]
        private System.Windows.Forms.TabPage _TabPage16;

        internal virtual System.Windows.Forms.TabPage TabPage16
        {
            get
            {
                return _TabPage16;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage16 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprBalanceSheet")]
        private FarPoint.Win.Spread.FpSpread _sprBalanceSheet;

        internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet
        {
            get
            {
                return _sprBalanceSheet;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprBalanceSheet_ButtonClicked = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprBalanceSheet_ButtonClicked);
                if (_sprBalanceSheet != null)
                {
                    _sprBalanceSheet.ButtonClicked -= withEventsField_sprBalanceSheet_ButtonClicked;
                }

                _sprBalanceSheet = value;
                if (_sprBalanceSheet != null)
                {
                    _sprBalanceSheet.ButtonClicked += withEventsField_sprBalanceSheet_ButtonClicked;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprBalanceSheet_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprBalanceSheet_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
        {
            get
            {
                return _sprBalanceSheet_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBalanceSheet_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("lblBS")]
        private System.Windows.Forms.Label _lblBS;

        internal virtual System.Windows.Forms.Label lblBS
        {
            get
            {
                return _lblBS;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblBS = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtCorpusFundDonationUS80G2b")]
        private System.Windows.Forms.TextBox _txtCorpusFundDonationUS80G2b;

        internal virtual System.Windows.Forms.TextBox txtCorpusFundDonationUS80G2b
        {
            get
            {
                return _txtCorpusFundDonationUS80G2b;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler withEventsField_TextChanged = new System.EventHandler(txtCorpusFundDonationUS80G2b_TextChanged);
                if (_txtCorpusFundDonationUS80G2b != null)
                {
                    _txtCorpusFundDonationUS80G2b.TextChanged -= withEventsField_TextChanged;
                }

                _txtCorpusFundDonationUS80G2b = value;
                if (_txtCorpusFundDonationUS80G2b != null)
                {
                    _txtCorpusFundDonationUS80G2b.TextChanged += withEventsField_TextChanged;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label742")]
        private System.Windows.Forms.Label _Label742;

        internal virtual System.Windows.Forms.Label Label742
        {
            get
            {
                return _Label742;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label742 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label741")]
        private System.Windows.Forms.Label _Label741;

        internal virtual System.Windows.Forms.Label Label741
        {
            get
            {
                return _Label741;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label741 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtCorpusFundDonation")]
        private System.Windows.Forms.TextBox _txtCorpusFundDonation;

        internal virtual System.Windows.Forms.TextBox txtCorpusFundDonation
        {
            get
            {
                return _txtCorpusFundDonation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler withEventsField_TextChanged = new System.EventHandler(txtCorpusFundDonation_TextChanged);
                System.EventHandler withEventsField_TextChanged1 = new System.EventHandler(txtTotalContriFund_TextChanged);
                if (_txtCorpusFundDonation != null)
                {
                    _txtCorpusFundDonation.TextChanged -= withEventsField_TextChanged;
                    _txtCorpusFundDonation.TextChanged -= withEventsField_TextChanged1;
                }

                _txtCorpusFundDonation = value;
                if (_txtCorpusFundDonation != null)
                {
                    _txtCorpusFundDonation.TextChanged += withEventsField_TextChanged;
                    _txtCorpusFundDonation.TextChanged += withEventsField_TextChanged1;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFCorpusFundDonation")]
        private System.Windows.Forms.TextBox _txtFCorpusFundDonation;

        internal virtual System.Windows.Forms.TextBox txtFCorpusFundDonation
        {
            get
            {
                return _txtFCorpusFundDonation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler withEventsField_TextChanged = new System.EventHandler(txtFOtherThanCorpusFund_TextChanged);
                System.EventHandler withEventsField_TextChanged1 = new System.EventHandler(txtTotalContriFund_TextChanged);
                if (_txtFCorpusFundDonation != null)
                {
                    _txtFCorpusFundDonation.TextChanged -= withEventsField_TextChanged;
                    _txtFCorpusFundDonation.TextChanged -= withEventsField_TextChanged1;
                }

                _txtFCorpusFundDonation = value;
                if (_txtFCorpusFundDonation != null)
                {
                    _txtFCorpusFundDonation.TextChanged += withEventsField_TextChanged;
                    _txtFCorpusFundDonation.TextChanged += withEventsField_TextChanged1;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label744")]
        private System.Windows.Forms.Label _Label744;

        internal virtual System.Windows.Forms.Label Label744
        {
            get
            {
                return _Label744;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label744 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtFCorpusFundDonationUS80G2b")]
        private System.Windows.Forms.TextBox _txtFCorpusFundDonationUS80G2b;

        internal virtual System.Windows.Forms.TextBox txtFCorpusFundDonationUS80G2b
        {
            get
            {
                return _txtFCorpusFundDonationUS80G2b;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler withEventsField_TextChanged = new System.EventHandler(txtFCorpusFundDonationOther80G2b_TextChanged);
                if (_txtFCorpusFundDonationUS80G2b != null)
                {
                    _txtFCorpusFundDonationUS80G2b.TextChanged -= withEventsField_TextChanged;
                }

                _txtFCorpusFundDonationUS80G2b = value;
                if (_txtFCorpusFundDonationUS80G2b != null)
                {
                    _txtFCorpusFundDonationUS80G2b.TextChanged += withEventsField_TextChanged;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label569")]
        private System.Windows.Forms.Label _Label569;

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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label743")]
        private System.Windows.Forms.Label _Label743;

        internal virtual System.Windows.Forms.Label Label743
        {
            get
            {
                return _Label743;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label743 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage21")]
        private System.Windows.Forms.TabPage _TabPage21;

        internal virtual System.Windows.Forms.TabPage TabPage21
        {
            get
            {
                return _TabPage21;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage21 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage26")]
        private System.Windows.Forms.TabPage _TabPage26;

        internal virtual System.Windows.Forms.TabPage TabPage26
        {
            get
            {
                return _TabPage26;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage26 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalCGSTCG")]
        private System.Windows.Forms.TextBox _txtTotalCGSTCG;

        internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG
        {
            get
            {
                return _txtTotalCGSTCG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalCGSTCG = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label754")]
        private System.Windows.Forms.Label _Label754;

        internal virtual System.Windows.Forms.Label Label754
        {
            get
            {
                return _Label754;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label754 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCGLand")]
        private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
        {
            get
            {
                return _sprSTCGLand;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprSTCGLand_ButtonClicked = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSTCGLand_ButtonClicked);
                FarPoint.Win.Spread.ChangeEventHandler withEventsField_sprSTCGLand_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprSTCGLand_Change);
                if (_sprSTCGLand != null)
                {
                    _sprSTCGLand.ButtonClicked -= withEventsField_sprSTCGLand_ButtonClicked;
                    _sprSTCGLand.Change -= withEventsField_sprSTCGLand_Change;
                }

                _sprSTCGLand = value;
                if (_sprSTCGLand != null)
                {
                    _sprSTCGLand.ButtonClicked += withEventsField_sprSTCGLand_ButtonClicked;
                    _sprSTCGLand.Change += withEventsField_sprSTCGLand_Change;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCGLand_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
        {
            get
            {
                return _sprSTCGLand_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCGLand_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label632")]
        private System.Windows.Forms.Label _Label632;

        internal virtual System.Windows.Forms.Label Label632
        {
            get
            {
                return _Label632;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label632 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("pnlSTCG4")]
        private System.Windows.Forms.Panel _pnlSTCG4;

        internal virtual System.Windows.Forms.Panel pnlSTCG4
        {
            get
            {
                return _pnlSTCG4;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlSTCG4 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalSTCGDTAA")]
        private System.Windows.Forms.TextBox _txtTotalSTCGDTAA;

        internal virtual System.Windows.Forms.TextBox txtTotalSTCGDTAA
        {
            get
            {
                return _txtTotalSTCGDTAA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalSTCGDTAA = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label752")]
        private System.Windows.Forms.Label _Label752;

        internal virtual System.Windows.Forms.Label Label752
        {
            get
            {
                return _Label752;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label752 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSTCGSpecialRateIndiaDTAA")]
        private System.Windows.Forms.TextBox _txtSTCGSpecialRateIndiaDTAA;

        internal virtual System.Windows.Forms.TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get
            {
                return _txtSTCGSpecialRateIndiaDTAA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGSpecialRateIndiaDTAA = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSTCGNotChargeableToTaxDTAA")]
        private System.Windows.Forms.TextBox _txtSTCGNotChargeableToTaxDTAA;

        internal virtual System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA
        {
            get
            {
                return _txtSTCGNotChargeableToTaxDTAA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGNotChargeableToTaxDTAA = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label753")]
        private System.Windows.Forms.Label _Label753;

        internal virtual System.Windows.Forms.Label Label753
        {
            get
            {
                return _Label753;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label753 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label755")]
        private System.Windows.Forms.Label _Label755;

        internal virtual System.Windows.Forms.Label Label755
        {
            get
            {
                return _Label755;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label755 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCG4")]
        private FarPoint.Win.Spread.FpSpread _sprSTCG4;

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
        {
            get
            {
                return _sprSTCG4;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprSTCG4_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSTCG4_ComboCloseUp);
                if (_sprSTCG4 != null)
                {
                    _sprSTCG4.ComboCloseUp -= withEventsField_sprSTCG4_ComboCloseUp;
                }

                _sprSTCG4 = value;
                if (_sprSTCG4 != null)
                {
                    _sprSTCG4.ComboCloseUp += withEventsField_sprSTCG4_ComboCloseUp;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCG4_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSTCG4_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
        {
            get
            {
                return _sprSTCG4_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG4_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnSTCG4")]
        private System.Windows.Forms.Button _btnSTCG4;

        internal virtual System.Windows.Forms.Button btnSTCG4
        {
            get
            {
                return _btnSTCG4;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler withEventsField_Click = new System.EventHandler(btnSTCG4_Click);
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click -= withEventsField_Click;
                }

                _btnSTCG4 = value;
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click += withEventsField_Click;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCG")]
        private FarPoint.Win.Spread.FpSpread _sprSTCG;

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
        {
            get
            {
                return _sprSTCG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprSTCG_ButtonClicked = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSTCG_ButtonClicked);
                FarPoint.Win.Spread.ChangeEventHandler withEventsField_sprSTCG_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprSTCG_Change);
                if (_sprSTCG != null)
                {
                    _sprSTCG.ButtonClicked -= withEventsField_sprSTCG_ButtonClicked;
                    _sprSTCG.Change -= withEventsField_sprSTCG_Change;
                }

                _sprSTCG = value;
                if (_sprSTCG != null)
                {
                    _sprSTCG.ButtonClicked += withEventsField_sprSTCG_ButtonClicked;
                    _sprSTCG.Change += withEventsField_sprSTCG_Change;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCG_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSTCG_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
        {
            get
            {
                return _sprSTCG_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprLTCGLand")]
        private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
        {
            get
            {
                return _sprLTCGLand;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler withEventsField_sprLTCGLand_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprLTCGLand_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler withEventsField_sprLTCGLand_ButtonClicked = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprLTCGLand_ButtonClicked);
                if (_sprLTCGLand != null)
                {
                    _sprLTCGLand.Change -= withEventsField_sprLTCGLand_Change;
                    _sprLTCGLand.ButtonClicked -= withEventsField_sprLTCGLand_ButtonClicked;
                }

                _sprLTCGLand = value;
                if (_sprLTCGLand != null)
                {
                    _sprLTCGLand.Change += withEventsField_sprLTCGLand_Change;
                    _sprLTCGLand.ButtonClicked += withEventsField_sprLTCGLand_ButtonClicked;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprLTCGLand_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
        {
            get
            {
                return _sprLTCGLand_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGLand_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label749")]
        private System.Windows.Forms.Label _Label749;

        internal virtual System.Windows.Forms.Label Label749
        {
            get
            {
                return _Label749;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label749 = value;
            }
        }
    }
}
