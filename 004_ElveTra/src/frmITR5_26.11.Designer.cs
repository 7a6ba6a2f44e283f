using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        private TextBox _txtSurcharge12Perc;

        private TextBox _txtAdditionalIncTax18PercAbove;

        private Label _Label485;

        private Label _Label486;

        private Label _Label487;

        private Label _Label488;

        private Label _Label489;

        private Label _Label490;

        private TextBox _txtAmtPrimaryAdjUs92CE_2A;

        private Label _Label491;

        private Label _Label494;

        private ComboBox _cboSection115BADAY;

        private Label _Label493;

        private Label _Label492;

        private TextBox _txtForm10IEAckNo1;

        private MaskedTextBox _mskForm10IEDate1;

        private Label _Label495;

        private TextBox _txtTotalRenumeration2;

        private TextBox _txtIntermediaryCity;

        private TextBox _txtIntemediaryName;

        private CheckBox _chkERI;

        private TextBox _txtFormPlace;

        private Label _Label496;

        private CheckBox _chksec160;

        private TextBox _txtMSMERegNo;

        private Label _Label504;

        private ComboBox _cboWhetherMSME;

        private Label _Label505;

        private Label _Label500;

        private TextBox _txtForm10IFAAckNo;

        private MaskedTextBox _mskForm10IFADate;

        private Label _Label502;

        private ComboBox _cboNewtax115BAE;

        private Label _Label503;

        private ComboBox _cboPartnerinFirm;

        private Label _Label509;

        private Label _Label506;

        private Label _Label507;

        private MaskedTextBox _mskLEIDate;

        private TextBox _txtLEINumber;

        private Label _Label508;

        private FarPoint.Win.Spread.FpSpread _sprPartnerInFirm;

        private FarPoint.Win.Spread.SheetView _sprPartnerInFirm_Sheet1;

        private ComboBox _cboITRDueDate;

        private Label _Label510;

        private TextBox _txtAuditReportAckNo;

        private Label _Label512;

        private CheckBox _chk44BB;

        private CheckBox _chk44AE;

        private CheckBox _chk44ADA;

        private CheckBox _chk44AD;

        private CheckBox _chk44ABOther;

        private CheckBox _chk44ABsales;

        private Label _Label513;

        private Label _Label511;

        private Label _Label515;

        private TextBox _txt92EAckNo;

        private FarPoint.Win.Spread.FpSpread _sprOSPTI;

        private FarPoint.Win.Spread.SheetView _sprOSPTI_Sheet1;

        private TextBox _txtOS562XII;

        private Label _Label516;

        private TextBox _txtWinningfromgame115BBJ;

        private Label _Label517;

        private Label _Label520;

        internal virtual TextBox txtSurcharge12Perc
        {
            get
            {
                return _txtSurcharge12Perc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                if (_txtSurcharge12Perc != null)
                {
                    _txtSurcharge12Perc.TextChanged -= obj;
                }

                _txtSurcharge12Perc = value;
                if (_txtSurcharge12Perc != null)
                {
                    _txtSurcharge12Perc.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtAdditionalIncTax18PercAbove
        {
            get
            {
                return _txtAdditionalIncTax18PercAbove;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                if (_txtAdditionalIncTax18PercAbove != null)
                {
                    _txtAdditionalIncTax18PercAbove.TextChanged -= obj;
                }

                _txtAdditionalIncTax18PercAbove = value;
                if (_txtAdditionalIncTax18PercAbove != null)
                {
                    _txtAdditionalIncTax18PercAbove.TextChanged += obj;
                }
            }
        }

        internal virtual Label Label485
        {
            get
            {
                return _Label485;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label485 = value;
            }
        }

        internal virtual Label Label486
        {
            get
            {
                return _Label486;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label486 = value;
            }
        }

        internal virtual Label Label487
        {
            get
            {
                return _Label487;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label487 = value;
            }
        }

        internal virtual Label Label488
        {
            get
            {
                return _Label488;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label488 = value;
            }
        }

        internal virtual Label Label489
        {
            get
            {
                return _Label489;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label489 = value;
            }
        }

        internal virtual Label Label490
        {
            get
            {
                return _Label490;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label490 = value;
            }
        }

        internal virtual TextBox txtAmtPrimaryAdjUs92CE_2A
        {
            get
            {
                return _txtAmtPrimaryAdjUs92CE_2A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                if (_txtAmtPrimaryAdjUs92CE_2A != null)
                {
                    _txtAmtPrimaryAdjUs92CE_2A.TextChanged -= obj;
                }

                _txtAmtPrimaryAdjUs92CE_2A = value;
                if (_txtAmtPrimaryAdjUs92CE_2A != null)
                {
                    _txtAmtPrimaryAdjUs92CE_2A.TextChanged += obj;
                }
            }
        }

        internal virtual Label Label491
        {
            get
            {
                return _Label491;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label491 = value;
            }
        }

        internal virtual Label Label494
        {
            get
            {
                return _Label494;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label494 = value;
            }
        }

        internal virtual ComboBox cboSection115BADAY
        {
            get
            {
                return _cboSection115BADAY;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboSection115BADAY = value;
            }
        }

        internal virtual Label Label493
        {
            get
            {
                return _Label493;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label493 = value;
            }
        }

        internal virtual Label Label492
        {
            get
            {
                return _Label492;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label492 = value;
            }
        }

        internal virtual TextBox txtForm10IEAckNo1
        {
            get
            {
                return _txtForm10IEAckNo1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAckNo1 = value;
            }
        }

        internal virtual MaskedTextBox mskForm10IEDate1
        {
            get
            {
                return _mskForm10IEDate1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEDate1 = value;
            }
        }

        internal virtual Label Label495
        {
            get
            {
                return _Label495;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label495 = value;
            }
        }

        internal virtual TextBox txtTotalRenumeration2
        {
            get
            {
                return _txtTotalRenumeration2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalRenumeration2 = value;
            }
        }

        internal virtual TextBox txtIntermediaryCity
        {
            get
            {
                return _txtIntermediaryCity;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtIntermediaryCity = value;
            }
        }

        internal virtual TextBox txtIntemediaryName
        {
            get
            {
                return _txtIntemediaryName;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtIntemediaryName = value;
            }
        }

        internal virtual CheckBox chkERI
        {
            get
            {
                return _chkERI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkERI = value;
            }
        }

        internal virtual TextBox txtFormPlace
        {
            get
            {
                return _txtFormPlace;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFormPlace = value;
            }
        }

        internal virtual Label Label496
        {
            get
            {
                return _Label496;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label496 = value;
            }
        }

        internal virtual CheckBox chksec160
        {
            get
            {
                return _chksec160;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = chksec160_CheckedChanged;
                if (_chksec160 != null)
                {
                    _chksec160.CheckedChanged -= obj;
                }

                _chksec160 = value;
                if (_chksec160 != null)
                {
                    _chksec160.CheckedChanged += obj;
                }
            }
        }

        internal virtual TextBox txtMSMERegNo
        {
            get
            {
                return _txtMSMERegNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMSMERegNo = value;
            }
        }

        internal virtual Label Label504
        {
            get
            {
                return _Label504;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label504 = value;
            }
        }

        internal virtual ComboBox cboWhetherMSME
        {
            get
            {
                return _cboWhetherMSME;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboWhetherMSME = value;
            }
        }

        internal virtual Label Label505
        {
            get
            {
                return _Label505;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label505 = value;
            }
        }

        internal virtual Label Label500
        {
            get
            {
                return _Label500;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label500 = value;
            }
        }

        internal virtual TextBox txtForm10IFAAckNo
        {
            get
            {
                return _txtForm10IFAAckNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IFAAckNo = value;
            }
        }

        internal virtual MaskedTextBox mskForm10IFADate
        {
            get
            {
                return _mskForm10IFADate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IFADate = value;
            }
        }

        internal virtual Label Label502
        {
            get
            {
                return _Label502;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label502 = value;
            }
        }

        internal virtual ComboBox cboNewtax115BAE
        {
            get
            {
                return _cboNewtax115BAE;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboNewtax115BAE = value;
            }
        }

        internal virtual Label Label503
        {
            get
            {
                return _Label503;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label503 = value;
            }
        }

        internal virtual ComboBox cboPartnerinFirm
        {
            get
            {
                return _cboPartnerinFirm;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboPartnerinFirm = value;
            }
        }

        internal virtual Label Label509
        {
            get
            {
                return _Label509;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label509 = value;
            }
        }

        internal virtual Label Label506
        {
            get
            {
                return _Label506;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label506 = value;
            }
        }

        internal virtual Label Label507
        {
            get
            {
                return _Label507;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label507 = value;
            }
        }

        internal virtual MaskedTextBox mskLEIDate
        {
            get
            {
                return _mskLEIDate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskLEIDate = value;
            }
        }

        internal virtual TextBox txtLEINumber
        {
            get
            {
                return _txtLEINumber;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLEINumber = value;
            }
        }

        internal virtual Label Label508
        {
            get
            {
                return _Label508;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label508 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprPartnerInFirm
        {
            get
            {
                return _sprPartnerInFirm;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprPartnerInFirm_Advance;
                MouseEventHandler obj2 = sprPartnerInFirm_MouseDown;
                if (_sprPartnerInFirm != null)
                {
                    _sprPartnerInFirm.Advance -= obj;
                    ((Control)_sprPartnerInFirm).MouseDown -= obj2;
                }

                _sprPartnerInFirm = value;
                if (_sprPartnerInFirm != null)
                {
                    _sprPartnerInFirm.Advance += obj;
                    ((Control)_sprPartnerInFirm).MouseDown += obj2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPartnerInFirm_Sheet1
        {
            get
            {
                return _sprPartnerInFirm_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprPartnerInFirm_Sheet1 = value;
            }
        }

        internal virtual ComboBox cboITRDueDate
        {
            get
            {
                return _cboITRDueDate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRDueDate = value;
            }
        }

        internal virtual Label Label510
        {
            get
            {
                return _Label510;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label510 = value;
            }
        }

        internal virtual TextBox txtAuditReportAckNo
        {
            get
            {
                return _txtAuditReportAckNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportAckNo = value;
            }
        }

        internal virtual Label Label512
        {
            get
            {
                return _Label512;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label512 = value;
            }
        }

        internal virtual CheckBox chk44BB
        {
            get
            {
                return _chk44BB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44BB = value;
            }
        }

        internal virtual CheckBox chk44AE
        {
            get
            {
                return _chk44AE;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44AE = value;
            }
        }

        internal virtual CheckBox chk44ADA
        {
            get
            {
                return _chk44ADA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ADA = value;
            }
        }

        internal virtual CheckBox chk44AD
        {
            get
            {
                return _chk44AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44AD = value;
            }
        }

        internal virtual CheckBox chk44ABOther
        {
            get
            {
                return _chk44ABOther;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ABOther = value;
            }
        }

        internal virtual CheckBox chk44ABsales
        {
            get
            {
                return _chk44ABsales;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ABsales = value;
            }
        }

        internal virtual Label Label513
        {
            get
            {
                return _Label513;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label513 = value;
            }
        }

        internal virtual Label Label511
        {
            get
            {
                return _Label511;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label511 = value;
            }
        }

        internal virtual Label Label515
        {
            get
            {
                return _Label515;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label515 = value;
            }
        }

        internal virtual TextBox txt92EAckNo
        {
            get
            {
                return _txt92EAckNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt92EAckNo = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSPTI
        {
            get
            {
                return _sprOSPTI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprOSPTI_Change;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprOSPTI_Advance;
                MouseEventHandler obj3 = sprOSPTI_MouseDown;
                if (_sprOSPTI != null)
                {
                    _sprOSPTI.Change -= obj;
                    _sprOSPTI.Advance -= obj2;
                    ((Control)_sprOSPTI).MouseDown -= obj3;
                }

                _sprOSPTI = value;
                if (_sprOSPTI != null)
                {
                    _sprOSPTI.Change += obj;
                    _sprOSPTI.Advance += obj2;
                    ((Control)_sprOSPTI).MouseDown += obj3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
        {
            get
            {
                return _sprOSPTI_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSPTI_Sheet1 = value;
            }
        }

        internal virtual TextBox txtOS562XII
        {
            get
            {
                return _txtOS562XII;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtOS562XII_TextChanged;
                if (_txtOS562XII != null)
                {
                    _txtOS562XII.TextChanged -= obj;
                }

                _txtOS562XII = value;
                if (_txtOS562XII != null)
                {
                    _txtOS562XII.TextChanged += obj;
                }
            }
        }

        internal virtual Label Label516
        {
            get
            {
                return _Label516;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label516 = value;
            }
        }

        internal virtual TextBox txtWinningfromgame115BBJ
        {
            get
            {
                return _txtWinningfromgame115BBJ;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = new EventHandler(txtWinningFromLotteries_TextChanged);
                if (_txtWinningfromgame115BBJ != null)
                {
                    _txtWinningfromgame115BBJ.TextChanged -= obj;
                }

                _txtWinningfromgame115BBJ = value;
                if (_txtWinningfromgame115BBJ != null)
                {
                    _txtWinningfromgame115BBJ.TextChanged += obj;
                }
            }
        }

        internal virtual Label Label517
        {
            get
            {
                return _Label517;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label517 = value;
            }
        }

        internal virtual Label Label520
        {
            get
            {
                return _Label520;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label520 = value;
            }
        }
    }
}
