using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6U_24
    {
        private FarPoint.Win.Spread.FpSpread _sprTDS16A;
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get =>
                _sprTDS16A;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = sprTDS16A_Advance;
                ChangeEventHandler value3 = sprTDS16A_Change;
                MouseEventHandler value4 = sprTDS16A_MouseDown;
                EventHandler value5 = sprTDS16A_Enter;
                EventHandler value6 = sprTDS16A_Leave;
                EditorNotifyEventHandler value7 = sprTDS16A_EditChange;
                FarPoint.Win.Spread.FpSpread sprTDS16A = _sprTDS16A;
                if (sprTDS16A != null)
                {
                    sprTDS16A.Advance -= value2;
                    sprTDS16A.Change -= value3;
                    sprTDS16A.MouseDown -= value4;
                    sprTDS16A.Leave -= value6;
                    sprTDS16A.Enter -= value5;
                    sprTDS16A.EditChange -= value7;
                }
                _sprTDS16A = value;
                sprTDS16A = _sprTDS16A;
                if (sprTDS16A != null)
                {
                    sprTDS16A.Advance += value2;
                    sprTDS16A.Change += value3;
                    sprTDS16A.MouseDown += value4;
                    sprTDS16A.Leave += value6;
                    sprTDS16A.Enter += value5;
                    sprTDS16A.EditChange += value7;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprTDS26QB;
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get =>
                _sprTDS26QB;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = sprTDS26QB_Advance;
                ChangeEventHandler value3 = sprTDS26QB_Change;
                MouseEventHandler value4 = sprTDS26QB_MouseDown;
                EventHandler value5 = sprTDS26QB_Leave;
                EventHandler value6 = sprTDS26QB_Enter;
                EditorNotifyEventHandler value7 = sprTDS26QB_EditChange;
                FarPoint.Win.Spread.FpSpread sprTDS26QB = _sprTDS26QB;
                if (sprTDS26QB != null)
                {
                    sprTDS26QB.Advance -= value2;
                    sprTDS26QB.Change -= value3;
                    sprTDS26QB.MouseDown -= value4;
                    sprTDS26QB.Leave -= value5;
                    sprTDS26QB.Enter -= value6;
                    sprTDS26QB.EditChange -= value7;
                }
                _sprTDS26QB = value;
                sprTDS26QB = _sprTDS26QB;
                if (sprTDS26QB != null)
                {
                    sprTDS26QB.Advance += value2;
                    sprTDS26QB.Change += value3;
                    sprTDS26QB.MouseDown += value4;
                    sprTDS26QB.Leave += value5;
                    sprTDS26QB.Enter += value6;
                    sprTDS26QB.EditChange += value7;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get =>
                _sprTDS16A_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _sprTDS16A_Sheet1 = value;
        }

        private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get =>
                _sprTDS26QB_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _sprTDS26QB_Sheet1 = value;
        }

        private TabPage _TabPage19;
        internal virtual TabPage TabPage19
        {
            get =>
                _TabPage19;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _TabPage19 = value;
        }

        private Label _Label268;
        internal virtual Label Label268
        {
            get =>
                _Label268;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label268 = value;
        }

        private Label _Label405;
        internal virtual Label Label405
        {
            get =>
                _Label405;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label405 = value;
        }

        private Label _Label408;
        internal virtual Label Label408
        {
            get =>
                _Label408;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label408 = value;
        }

        private TextBox _txtRevenueReceipts;
        internal virtual TextBox txtRevenueReceipts
        {
            get =>
                _txtRevenueReceipts;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _txtRevenueReceipts = value;
        }

        private Label _Label409;
        internal virtual Label Label409
        {
            get =>
                _Label409;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label409 = value;
        }

        private TextBox _txtCapitalReceipts;
        internal virtual TextBox txtCapitalReceipts
        {
            get =>
                _txtCapitalReceipts;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _txtCapitalReceipts = value;
        }

        private Label _Label407;
        internal virtual Label Label407
        {
            get =>
                _Label407;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label407 = value;
        }

        private TextBox _txtRevenuePayments;
        internal virtual TextBox txtRevenuePayments
        {
            get =>
                _txtRevenuePayments;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _txtRevenuePayments = value;
        }

        private Label _Label406;
        internal virtual Label Label406
        {
            get =>
                _Label406;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label406 = value;
        }

        private TextBox _txtCapitalPayments;
        internal virtual TextBox txtCapitalPayments
        {
            get =>
                _txtCapitalPayments;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _txtCapitalPayments = value;
        }

        private TextBox _txt115BBG;
        internal virtual TextBox txt115BBG
        {
            get =>
                _txt115BBG;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtPGFromBusiness_TextChanged;
                TextBox txt115BBG = _txt115BBG;
                if (txt115BBG != null)
                {
                    txt115BBG.TextChanged -= value2;
                }
                _txt115BBG = value;
                txt115BBG = _txt115BBG;
                if (txt115BBG != null)
                {
                    txt115BBG.TextChanged += value2;
                }
            }
        }

        private Label _Label410;
        internal virtual Label Label410
        {
            get =>
                _Label410;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label410 = value;
        }

        private Label _Label411;
        internal virtual Label Label411
        {
            get =>
                _Label411;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label411 = value;
        }

        private TextBox _txtSTCGDTAARate;
        internal virtual TextBox txtSTCGDTAARate
        {
            get =>
                _txtSTCGDTAARate;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSTGCAppRate_TextChanged;
                TextBox txtSTCGDTAARate = _txtSTCGDTAARate;
                if (txtSTCGDTAARate != null)
                {
                    txtSTCGDTAARate.TextChanged -= value2;
                }
                _txtSTCGDTAARate = value;
                txtSTCGDTAARate = _txtSTCGDTAARate;
                if (txtSTCGDTAARate != null)
                {
                    txtSTCGDTAARate.TextChanged += value2;
                }
            }
        }

        private Label _Label412;
        internal virtual Label Label412
        {
            get =>
                _Label412;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label412 = value;
        }

        private TextBox _txtLTCGDTAARate;
        internal virtual TextBox txtLTCGDTAARate
        {
            get =>
                _txtLTCGDTAARate;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtLTCG15Per_TextChanged;
                TextBox txtLTCGDTAARate = _txtLTCGDTAARate;
                if (txtLTCGDTAARate != null)
                {
                    txtLTCGDTAARate.TextChanged -= value2;
                }
                _txtLTCGDTAARate = value;
                txtLTCGDTAARate = _txtLTCGDTAARate;
                if (txtLTCGDTAARate != null)
                {
                    txtLTCGDTAARate.TextChanged += value2;
                }
            }
        }

        private TabPage _TabPage28;
        internal virtual TabPage TabPage28
        {
            get =>
                _TabPage28;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _TabPage28 = value;
        }

        private TabPage _TabPage30;
        internal virtual TabPage TabPage30
        {
            get =>
                _TabPage30;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _TabPage30 = value;
        }

        private Panel _pnlBS;
        internal virtual Panel pnlBS
        {
            get =>
                _pnlBS;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _pnlBS = value;
        }

        private Label _Label420;
        internal virtual Label Label420
        {
            get =>
                _Label420;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label420 = value;
        }

        private TextBox _txtTotalAssets;
        internal virtual TextBox txtTotalAssets
        {
            get =>
                _txtTotalAssets;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _txtTotalAssets = value;
        }

        private FarPoint.Win.Spread.FpSpread _sprBSAsset;
        internal virtual FarPoint.Win.Spread.FpSpread sprBSAsset
        {
            get =>
                _sprBSAsset;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler value2 = sprBSAsset_ButtonClicked;
                ChangeEventHandler value3 = sprBSAsset_Change;
                FarPoint.Win.Spread.FpSpread sprBSAsset = _sprBSAsset;
                if (sprBSAsset != null)
                {
                    sprBSAsset.ButtonClicked -= value2;
                    sprBSAsset.Change -= value3;
                }
                _sprBSAsset = value;
                sprBSAsset = _sprBSAsset;
                if (sprBSAsset != null)
                {
                    sprBSAsset.ButtonClicked += value2;
                    sprBSAsset.Change += value3;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBSAsset_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprBSAsset_Sheet1
        {
            get =>
                _sprBSAsset_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _sprBSAsset_Sheet1 = value;
        }

        private FarPoint.Win.Spread.FpSpread _sprBSLiability;
        internal virtual FarPoint.Win.Spread.FpSpread sprBSLiability
        {
            get =>
                _sprBSLiability;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler value2 = sprBSLiability_ButtonClicked;
                ChangeEventHandler value3 = sprBSLiability_Change;
                FarPoint.Win.Spread.FpSpread sprBSLiability = _sprBSLiability;
                if (sprBSLiability != null)
                {
                    sprBSLiability.ButtonClicked -= value2;
                    sprBSLiability.Change -= value3;
                }
                _sprBSLiability = value;
                sprBSLiability = _sprBSLiability;
                if (sprBSLiability != null)
                {
                    sprBSLiability.ButtonClicked += value2;
                    sprBSLiability.Change += value3;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBSLiability_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprBSLiability_Sheet1
        {
            get =>
                _sprBSLiability_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _sprBSLiability_Sheet1 = value;
        }

        private Button _btnBussMaster;
        internal virtual Button btnBussMaster
        {
            get =>
                _btnBussMaster;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnBussMaster_Click;
                Button btnBussMaster = _btnBussMaster;
                if (btnBussMaster != null)
                {
                    btnBussMaster.Click -= value2;
                }
                _btnBussMaster = value;
                btnBussMaster = _btnBussMaster;
                if (btnBussMaster != null)
                {
                    btnBussMaster.Click += value2;
                }
            }
        }

        private Button _btnSavePL;
        internal virtual Button btnSavePL
        {
            get =>
                _btnSavePL;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnSavePL_Click;
                Button btnSavePL = _btnSavePL;
                if (btnSavePL != null)
                {
                    btnSavePL.Click -= value2;
                }
                _btnSavePL = value;
                btnSavePL = _btnSavePL;
                if (btnSavePL != null)
                {
                    btnSavePL.Click += value2;
                }
            }
        }

        private Button _btnSaveToComputation;
        internal virtual Button btnSaveToComputation
        {
            get =>
                _btnSaveToComputation;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnSaveToComputation_Click;
                Button btnSaveToComputation = _btnSaveToComputation;
                if (btnSaveToComputation != null)
                {
                    btnSaveToComputation.Click -= value2;
                }
                _btnSaveToComputation = value;
                btnSaveToComputation = _btnSaveToComputation;
                if (btnSaveToComputation != null)
                {
                    btnSaveToComputation.Click += value2;
                }
            }
        }

        private MaskedTextBox _mskNoticeDateUnderSec;
        internal virtual MaskedTextBox mskNoticeDateUnderSec
        {
            get =>
                _mskNoticeDateUnderSec;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _mskNoticeDateUnderSec = value;
        }

        private ComboBox _cboPEIndiaNo;
        internal virtual ComboBox cboPEIndiaNo
        {
            get =>
                _cboPEIndiaNo;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _cboPEIndiaNo = value;
        }

        private ComboBox _cboSec581AFlag;
        internal virtual ComboBox cboSec581AFlag
        {
            get =>
                _cboSec581AFlag;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _cboSec581AFlag = value;
        }

        private Label _Label203;
        internal virtual Label Label203
        {
            get =>
                _Label203;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label203 = value;
        }

        private Label _Label256;
        internal virtual Label Label256
        {
            get =>
                _Label256;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label256 = value;
        }

        private ComboBox _cboStartUpDPIITFlag;
        internal virtual ComboBox cboStartUpDPIITFlag
        {
            get =>
                _cboStartUpDPIITFlag;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _cboStartUpDPIITFlag = value;
        }

        private Label _Label255;
        internal virtual Label Label255
        {
            get =>
                _Label255;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label255 = value;
        }

        private TextBox _txtRecgnNumAllottedByDPIIT;
        internal virtual TextBox txtRecgnNumAllottedByDPIIT
        {
            get =>
                _txtRecgnNumAllottedByDPIIT;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _txtRecgnNumAllottedByDPIIT = value;
        }

        private ComboBox _cboInterMinisterialCertFlag;
        internal virtual ComboBox cboInterMinisterialCertFlag
        {
            get =>
                _cboInterMinisterialCertFlag;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _cboInterMinisterialCertFlag = value;
        }

        private Label _Label261;
        internal virtual Label Label261
        {
            get =>
                _Label261;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label261 = value;
        }

        private Label _Label260;
        internal virtual Label Label260
        {
            get =>
                _Label260;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label260 = value;
        }

        private Label _Label259;
        internal virtual Label Label259
        {
            get =>
                _Label259;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label259 = value;
        }

        private Label _Label258;
        internal virtual Label Label258
        {
            get =>
                _Label258;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label258 = value;
        }

        private TextBox _txtCertificationNumber;
        internal virtual TextBox txtCertificationNumber
        {
            get =>
                _txtCertificationNumber;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _txtCertificationNumber = value;
        }

        private ComboBox _cboForm2AccordPara5DPIITFlag;
        internal virtual ComboBox cboForm2AccordPara5DPIITFlag
        {
            get =>
                _cboForm2AccordPara5DPIITFlag;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _cboForm2AccordPara5DPIITFlag = value;
        }

        private MaskedTextBox _mskDateOfFilingForm2;
        internal virtual MaskedTextBox mskDateOfFilingForm2
        {
            get =>
                _mskDateOfFilingForm2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _mskDateOfFilingForm2 = value;
        }

        private ComboBox _cboAsseseeRepFlg;
        internal virtual ComboBox cboAsseseeRepFlg
        {
            get =>
                _cboAsseseeRepFlg;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _cboAsseseeRepFlg = value;
        }

        private ComboBox _cboRepCapacity;
        internal virtual ComboBox cboRepCapacity
        {
            get =>
                _cboRepCapacity;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _cboRepCapacity = value;
        }

        private System.Windows.Forms.Label _Label262;
        internal virtual System.Windows.Forms.Label Label262
        {
            get =>
                _Label262;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _Label262 = value;
        }

        private TabPage _TabPage31;
        internal virtual TabPage TabPage31
        {
            get =>
                _TabPage31;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _TabPage31 = value;
        }

        private FarPoint.Win.Spread.FpSpread _sprTrading;
        internal virtual FarPoint.Win.Spread.FpSpread sprTrading
        {
            get =>
                _sprTrading;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler value2 = sprTrading_ButtonClicked;
                ChangeEventHandler value3 = sprTrading_Change;
                FarPoint.Win.Spread.FpSpread sprTrading = _sprTrading;
                if (sprTrading != null)
                {
                    sprTrading.ButtonClicked -= value2;
                    sprTrading.Change -= value3;
                }
                _sprTrading = value;
                sprTrading = _sprTrading;
                if (sprTrading != null)
                {
                    sprTrading.ButtonClicked += value2;
                    sprTrading.Change += value3;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTrading_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprTrading_Sheet1
        {
            get =>
                _sprTrading_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _sprTrading_Sheet1 = value;
        }

        private FarPoint.Win.Spread.FpSpread _sprManuAc;
        internal virtual FarPoint.Win.Spread.FpSpread sprManuAc
        {
            get =>
                _sprManuAc;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprManuAc_Change;
                FarPoint.Win.Spread.FpSpread sprManuAc = _sprManuAc;
                if (sprManuAc != null)
                {
                    sprManuAc.Change -= value2;
                }
                _sprManuAc = value;
                sprManuAc = _sprManuAc;
                if (sprManuAc != null)
                {
                    sprManuAc.Change += value2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprManuAc_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
        {
            get =>
                _sprManuAc_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set =>
                _sprManuAc_Sheet1 = value;
        }
    }
}
