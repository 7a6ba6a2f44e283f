using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get
            {
                return _sprTDS16A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS16A_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS16A_Change);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprTDS16A_MouseDown);
                System.EventHandler enterHandler = new System.EventHandler(sprTDS16A_Enter);
                System.EventHandler leaveHandler = new System.EventHandler(sprTDS16A_Leave);
                FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS16A_EditChange);
                FarPoint.Win.Spread.FpSpread spread = _sprTDS16A;
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                    spread.EditChange -= editChangeHandler;
                }

                _sprTDS16A = value;
                spread = _sprTDS16A;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                    spread.EditChange += editChangeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get
            {
                return _sprTDS16A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16A_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get
            {
                return _sprTDS26QB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS26QB_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS26QB_Change);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprTDS26QB_MouseDown);
                System.EventHandler leaveHandler = new System.EventHandler(sprTDS26QB_Leave);
                System.EventHandler enterHandler = new System.EventHandler(sprTDS26QB_Enter);
                FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS26QB_EditChange);
                FarPoint.Win.Spread.FpSpread spread = _sprTDS26QB;
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Leave -= leaveHandler;
                    spread.Enter -= enterHandler;
                    spread.EditChange -= editChangeHandler;
                }

                _sprTDS26QB = value;
                spread = _sprTDS26QB;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Leave += leaveHandler;
                    spread.Enter += enterHandler;
                    spread.EditChange += editChangeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get
            {
                return _sprTDS26QB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QB_Sheet1 = value;
            }
        }

        internal virtual TabPage TabPage19
        {
            get
            {
                return _TabPage19;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage19 = value;
            }
        }

        internal virtual Label Label268
        {
            get
            {
                return _Label268;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label268 = value;
            }
        }

        internal virtual Label Label405
        {
            get
            {
                return _Label405;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label405 = value;
            }
        }

        internal virtual Label Label408
        {
            get
            {
                return _Label408;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label408 = value;
            }
        }

        internal virtual TextBox txtRevenueReceipts
        {
            get
            {
                return _txtRevenueReceipts;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRevenueReceipts = value;
            }
        }

        internal virtual Label Label409
        {
            get
            {
                return _Label409;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label409 = value;
            }
        }

        internal virtual TextBox txtCapitalReceipts
        {
            get
            {
                return _txtCapitalReceipts;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCapitalReceipts = value;
            }
        }

        internal virtual Label Label407
        {
            get
            {
                return _Label407;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label407 = value;
            }
        }

        internal virtual TextBox txtRevenuePayments
        {
            get
            {
                return _txtRevenuePayments;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRevenuePayments = value;
            }
        }

        internal virtual Label Label406
        {
            get
            {
                return _Label406;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label406 = value;
            }
        }

        internal virtual TextBox txtCapitalPayments
        {
            get
            {
                return _txtCapitalPayments;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCapitalPayments = value;
            }
        }

        internal virtual TextBox txt115BBG
        {
            get
            {
                return _txt115BBG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtPGFromBusiness_TextChanged);
                TextBox textBox = _txt115BBG;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }

                _txt115BBG = value;
                textBox = _txt115BBG;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label410
        {
            get
            {
                return _Label410;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label410 = value;
            }
        }

        internal virtual Label Label411
        {
            get
            {
                return _Label411;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label411 = value;
            }
        }

        internal virtual TextBox txtSTCGDTAARate
        {
            get
            {
                return _txtSTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtSTGCAppRate_TextChanged);
                TextBox textBox = _txtSTCGDTAARate;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }

                _txtSTCGDTAARate = value;
                textBox = _txtSTCGDTAARate;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label412
        {
            get
            {
                return _Label412;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label412 = value;
            }
        }

        internal virtual TextBox txtLTCGDTAARate
        {
            get
            {
                return _txtLTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtLTCG15Per_TextChanged);
                TextBox textBox = _txtLTCGDTAARate;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }

                _txtLTCGDTAARate = value;
                textBox = _txtLTCGDTAARate;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TabPage TabPage28
        {
            get
            {
                return _TabPage28;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage28 = value;
            }
        }

        internal virtual TabPage TabPage30
        {
            get
            {
                return _TabPage30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage30 = value;
            }
        }

        internal virtual Panel pnlBS
        {
            get
            {
                return _pnlBS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlBS = value;
            }
        }

        internal virtual Label Label420
        {
            get
            {
                return _Label420;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label420 = value;
            }
        }

        internal virtual TextBox txtTotalAssets
        {
            get
            {
                return _txtTotalAssets;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAssets = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBSAsset
        {
            get
            {
                return _sprBSAsset;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler buttonClickedHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprBSAsset_ButtonClicked);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprBSAsset_Change);
                FarPoint.Win.Spread.FpSpread spread = _sprBSAsset;
                if (spread != null)
                {
                    spread.ButtonClicked -= buttonClickedHandler;
                    spread.Change -= changeHandler;
                }

                _sprBSAsset = value;
                spread = _sprBSAsset;
                if (spread != null)
                {
                    spread.ButtonClicked += buttonClickedHandler;
                    spread.Change += changeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBSAsset_Sheet1
        {
            get
            {
                return _sprBSAsset_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBSAsset_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBSLiability
        {
            get
            {
                return _sprBSLiability;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler buttonClickedHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprBSLiability_ButtonClicked);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprBSLiability_Change);
                FarPoint.Win.Spread.FpSpread spread = _sprBSLiability;
                if (spread != null)
                {
                    spread.ButtonClicked -= buttonClickedHandler;
                    spread.Change -= changeHandler;
                }

                _sprBSLiability = value;
                spread = _sprBSLiability;
                if (spread != null)
                {
                    spread.ButtonClicked += buttonClickedHandler;
                    spread.Change += changeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBSLiability_Sheet1
        {
            get
            {
                return _sprBSLiability_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBSLiability_Sheet1 = value;
            }
        }

        internal virtual Button btnBussMaster
        {
            get
            {
                return _btnBussMaster;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(btnBussMaster_Click);
                Button button = _btnBussMaster;
                if (button != null)
                {
                    button.Click -= handler;
                }

                _btnBussMaster = value;
                button = _btnBussMaster;
                if (button != null)
                {
                    button.Click += handler;
                }
            }
        }

        internal virtual Button btnSavePL
        {
            get
            {
                return _btnSavePL;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(btnSavePL_Click);
                Button button = _btnSavePL;
                if (button != null)
                {
                    button.Click -= handler;
                }

                _btnSavePL = value;
                button = _btnSavePL;
                if (button != null)
                {
                    button.Click += handler;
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
                EventHandler handler = new EventHandler(btnSaveToComputation_Click);
                Button button = _btnSaveToComputation;
                if (button != null)
                {
                    button.Click -= handler;
                }

                _btnSaveToComputation = value;
                button = _btnSaveToComputation;
                if (button != null)
                {
                    button.Click += handler;
                }
            }
        }

        internal virtual MaskedTextBox mskNoticeDateUnderSec
        {
            get
            {
                return _mskNoticeDateUnderSec;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskNoticeDateUnderSec = value;
            }
        }

        internal virtual ComboBox cboPEIndiaNo
        {
            get
            {
                return _cboPEIndiaNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboPEIndiaNo = value;
            }
        }

        internal virtual ComboBox cboSec581AFlag
        {
            get
            {
                return _cboSec581AFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSec581AFlag = value;
            }
        }

        internal virtual Label Label203
        {
            get
            {
                return _Label203;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label203 = value;
            }
        }

        internal virtual Label Label256
        {
            get
            {
                return _Label256;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label256 = value;
            }
        }

        internal virtual ComboBox cboStartUpDPIITFlag
        {
            get
            {
                return _cboStartUpDPIITFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboStartUpDPIITFlag = value;
            }
        }

        internal virtual Label Label255
        {
            get
            {
                return _Label255;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label255 = value;
            }
        }

        internal virtual TextBox txtRecgnNumAllottedByDPIIT
        {
            get
            {
                return _txtRecgnNumAllottedByDPIIT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRecgnNumAllottedByDPIIT = value;
            }
        }

        internal virtual ComboBox cboInterMinisterialCertFlag
        {
            get
            {
                return _cboInterMinisterialCertFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboInterMinisterialCertFlag = value;
            }
        }

        internal virtual Label Label261
        {
            get
            {
                return _Label261;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label261 = value;
            }
        }

        internal virtual Label Label260
        {
            get
            {
                return _Label260;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label260 = value;
            }
        }

        internal virtual Label Label259
        {
            get
            {
                return _Label259;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label259 = value;
            }
        }

        internal virtual Label Label258
        {
            get
            {
                return _Label258;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label258 = value;
            }
        }

        internal virtual TextBox txtCertificationNumber
        {
            get
            {
                return _txtCertificationNumber;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCertificationNumber = value;
            }
        }

        internal virtual ComboBox cboForm2AccordPara5DPIITFlag
        {
            get
            {
                return _cboForm2AccordPara5DPIITFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboForm2AccordPara5DPIITFlag = value;
            }
        }

        internal virtual MaskedTextBox mskDateOfFilingForm2
        {
            get
            {
                return _mskDateOfFilingForm2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDateOfFilingForm2 = value;
            }
        }

        internal virtual ComboBox cboAsseseeRepFlg
        {
            get
            {
                return _cboAsseseeRepFlg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAsseseeRepFlg = value;
            }
        }

        internal virtual ComboBox cboRepCapacity
        {
            get
            {
                return _cboRepCapacity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboRepCapacity = value;
            }
        }

        internal virtual Label Label262
        {
            get
            {
                return _Label262;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label262 = value;
            }
        }

        internal virtual TabPage TabPage31
        {
            get
            {
                return _TabPage31;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage31 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTrading
        {
            get
            {
                return _sprTrading;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler buttonClickedHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTrading_ButtonClicked);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTrading_Change);
                FarPoint.Win.Spread.FpSpread spread = _sprTrading;
                if (spread != null)
                {
                    spread.ButtonClicked -= buttonClickedHandler;
                    spread.Change -= changeHandler;
                }

                _sprTrading = value;
                spread = _sprTrading;
                if (spread != null)
                {
                    spread.ButtonClicked += buttonClickedHandler;
                    spread.Change += changeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTrading_Sheet1
        {
            get
            {
                return _sprTrading_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTrading_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprManuAc
        {
            get
            {
                return _sprManuAc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprManuAc_Change);
                FarPoint.Win.Spread.FpSpread spread = _sprManuAc;
                if (spread != null)
                {
                    spread.Change -= changeHandler;
                }

                _sprManuAc = value;
                spread = _sprManuAc;
                if (spread != null)
                {
                    spread.Change += changeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
        {
            get
            {
                return _sprManuAc_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprManuAc_Sheet1 = value;
            }
        }
    }
}
